Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.FilteringRibbonPageGroup2.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup2.Name = "FilteringRibbonPageGroup2"
        Me.MasterFilterRibbonPageGroup1.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup1.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup1.ItemLinks.Add(Me.DrillDownBarItem1)
        Me.MasterFilterRibbonPageGroup1.Name = "MasterFilterRibbonPageGroup1"
        Me.InteractivitySettingsRibbonPageGroup2.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup2.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup2.Name = "InteractivitySettingsRibbonPageGroup2"
        Me.DashboardItemDesignRibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup2, Me.GridStyleRibbonPageGroup1, Me.GridLayoutRibbonPageGroup1, Me.GridColumnWidthModeRibbonPageGroup1})
        Me.DashboardItemDesignRibbonPage2.Name = "DashboardItemDesignRibbonPage2"
        Me.DashboardItemDesignRibbonPage2.Visible = False
        Me.CommonItemDesignRibbonPageGroup2.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup2.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup2.Name = "CommonItemDesignRibbonPageGroup2"
        Me.GridStyleRibbonPageGroup1.ItemLinks.Add(Me.GridHorizontalLinesBarItem1)
        Me.GridStyleRibbonPageGroup1.ItemLinks.Add(Me.GridVerticalLinesBarItem1)
        Me.GridStyleRibbonPageGroup1.ItemLinks.Add(Me.GridBandedRowsBarItem1)
        Me.GridStyleRibbonPageGroup1.Name = "GridStyleRibbonPageGroup1"
        Me.GridLayoutRibbonPageGroup1.ItemLinks.Add(Me.GridMergeCellsBarItem1)
        Me.GridLayoutRibbonPageGroup1.ItemLinks.Add(Me.GridColumnHeadersBarItem1)
        Me.GridLayoutRibbonPageGroup1.ItemLinks.Add(Me.GridWordWrapBarItem1)
        Me.GridLayoutRibbonPageGroup1.Name = "GridLayoutRibbonPageGroup1"
        Me.GridColumnWidthModeRibbonPageGroup1.ItemLinks.Add(Me.GridAutoFitToContentsColumnWidthModeBarItem1)
        Me.GridColumnWidthModeRibbonPageGroup1.ItemLinks.Add(Me.GridAutoFitToGridColumnWidthModeBarItem1)
        Me.GridColumnWidthModeRibbonPageGroup1.ItemLinks.Add(Me.ManualGridColumnWidthModeBarItem1)
        Me.GridColumnWidthModeRibbonPageGroup1.Name = "GridColumnWidthModeRibbonPageGroup1"
        Me.ChartToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.ChartToolsRibbonPageCategory1.Name = "ChartToolsRibbonPageCategory1"
        Me.ChartToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage3, Me.DashboardItemDesignRibbonPage3})
        Me.ChartToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup3, Me.MasterFilterRibbonPageGroup2, Me.InteractivitySettingsRibbonPageGroup3, Me.TargetDimensionsRibbonPageGroup1})
        Me.DataRibbonPage3.Name = "DataRibbonPage3"
        Me.DataRibbonPage3.Visible = False
        Me.FilteringRibbonPageGroup3.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup3.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup3.Name = "FilteringRibbonPageGroup3"
        Me.MasterFilterRibbonPageGroup2.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup2.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup2.ItemLinks.Add(Me.DrillDownBarItem1)
        Me.MasterFilterRibbonPageGroup2.Name = "MasterFilterRibbonPageGroup2"
        Me.InteractivitySettingsRibbonPageGroup3.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup3.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup3.Name = "InteractivitySettingsRibbonPageGroup3"
        Me.TargetDimensionsRibbonPageGroup1.ItemLinks.Add(Me.ChartTargetDimensionsArgumentsBarItem1)
        Me.TargetDimensionsRibbonPageGroup1.ItemLinks.Add(Me.ChartTargetDimensionsSeriesBarItem1)
        Me.TargetDimensionsRibbonPageGroup1.ItemLinks.Add(Me.ChartTargetDimensionsPointsBarItem1)
        Me.TargetDimensionsRibbonPageGroup1.Name = "TargetDimensionsRibbonPageGroup1"
        Me.DashboardItemDesignRibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup3, Me.ChartLayoutPageGroup1, Me.ChartLegendPositionPageGroup1, Me.ChartStylePageGroup1, Me.ColoringOptionsRibbonPageGroup1})
        Me.DashboardItemDesignRibbonPage3.Name = "DashboardItemDesignRibbonPage3"
        Me.DashboardItemDesignRibbonPage3.Visible = False
        Me.CommonItemDesignRibbonPageGroup3.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup3.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup3.Name = "CommonItemDesignRibbonPageGroup3"
        Me.ChartLayoutPageGroup1.ItemLinks.Add(Me.ChartRotateBarItem1)
        Me.ChartLayoutPageGroup1.ItemLinks.Add(Me.ChartXAxisSettingsBarItem1)
        Me.ChartLayoutPageGroup1.ItemLinks.Add(Me.ChartYAxisSettingsBarItem1)
        Me.ChartLayoutPageGroup1.Name = "ChartLayoutPageGroup1"
        Me.ChartLegendPositionPageGroup1.ItemLinks.Add(Me.ChartShowLegendBarItem1)
        Me.ChartLegendPositionPageGroup1.ItemLinks.Add(Me.GalleryChartLegendPositionItem1)
        Me.ChartLegendPositionPageGroup1.Name = "ChartLegendPositionPageGroup1"
        Me.ChartStylePageGroup1.ItemLinks.Add(Me.GalleryChartSeriesTypeItem1)
        Me.ChartStylePageGroup1.Name = "ChartStylePageGroup1"
        Me.ColoringOptionsRibbonPageGroup1.ItemLinks.Add(Me.UseGlobalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup1.ItemLinks.Add(Me.UseLocalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup1.ItemLinks.Add(Me.EditActualColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup1.Name = "ColoringOptionsRibbonPageGroup1"
        Me.ScatterChartToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.ScatterChartToolsRibbonPageCategory1.Name = "ScatterChartToolsRibbonPageCategory1"
        Me.ScatterChartToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage4, Me.DashboardItemDesignRibbonPage4})
        Me.ScatterChartToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup4, Me.MasterFilterRibbonPageGroup3, Me.InteractivitySettingsRibbonPageGroup4})
        Me.DataRibbonPage4.Name = "DataRibbonPage4"
        Me.DataRibbonPage4.Visible = False
        Me.FilteringRibbonPageGroup4.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup4.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup4.Name = "FilteringRibbonPageGroup4"
        Me.MasterFilterRibbonPageGroup3.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup3.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup3.ItemLinks.Add(Me.DrillDownBarItem1)
        Me.MasterFilterRibbonPageGroup3.Name = "MasterFilterRibbonPageGroup3"
        Me.InteractivitySettingsRibbonPageGroup4.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup4.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup4.Name = "InteractivitySettingsRibbonPageGroup4"
        Me.DashboardItemDesignRibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup4, Me.ScatterChartLayoutPageGroup1, Me.ScatterChartPointLabelPageGroup1, Me.ScatterChartLegendPositionPageGroup1, Me.ColoringOptionsRibbonPageGroup2})
        Me.DashboardItemDesignRibbonPage4.Name = "DashboardItemDesignRibbonPage4"
        Me.DashboardItemDesignRibbonPage4.Visible = False
        Me.CommonItemDesignRibbonPageGroup4.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup4.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup4.Name = "CommonItemDesignRibbonPageGroup4"
        Me.ScatterChartLayoutPageGroup1.ItemLinks.Add(Me.ScatterChartRotateBarItem1)
        Me.ScatterChartLayoutPageGroup1.ItemLinks.Add(Me.ScatterChartXAxisSettingsBarItem1)
        Me.ScatterChartLayoutPageGroup1.ItemLinks.Add(Me.ScatterChartYAxisSettingsBarItem1)
        Me.ScatterChartLayoutPageGroup1.Name = "ScatterChartLayoutPageGroup1"
        Me.ScatterChartPointLabelPageGroup1.ItemLinks.Add(Me.ScatterChartPointLabelOptionsBarItem1)
        Me.ScatterChartPointLabelPageGroup1.Name = "ScatterChartPointLabelPageGroup1"
        Me.ScatterChartLegendPositionPageGroup1.ItemLinks.Add(Me.ScatterChartShowLegendBarItem1)
        Me.ScatterChartLegendPositionPageGroup1.ItemLinks.Add(Me.GalleryScatterChartLegendPositionItem1)
        Me.ScatterChartLegendPositionPageGroup1.Name = "ScatterChartLegendPositionPageGroup1"
        Me.ColoringOptionsRibbonPageGroup2.ItemLinks.Add(Me.UseGlobalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup2.ItemLinks.Add(Me.UseLocalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup2.ItemLinks.Add(Me.EditActualColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup2.Name = "ColoringOptionsRibbonPageGroup2"
        Me.PiesToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.PiesToolsRibbonPageCategory1.Name = "PiesToolsRibbonPageCategory1"
        Me.PiesToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage5, Me.DashboardItemDesignRibbonPage5})
        Me.PiesToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup5, Me.MasterFilterRibbonPageGroup4, Me.InteractivitySettingsRibbonPageGroup5, Me.TargetDimensionsRibbonPageGroup2})
        Me.DataRibbonPage5.Name = "DataRibbonPage5"
        Me.DataRibbonPage5.Visible = False
        Me.FilteringRibbonPageGroup5.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup5.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup5.Name = "FilteringRibbonPageGroup5"
        Me.MasterFilterRibbonPageGroup4.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup4.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup4.ItemLinks.Add(Me.DrillDownBarItem1)
        Me.MasterFilterRibbonPageGroup4.Name = "MasterFilterRibbonPageGroup4"
        Me.InteractivitySettingsRibbonPageGroup5.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup5.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup5.Name = "InteractivitySettingsRibbonPageGroup5"
        Me.TargetDimensionsRibbonPageGroup2.ItemLinks.Add(Me.PieTargetDimensionsArgumentsBarItem1)
        Me.TargetDimensionsRibbonPageGroup2.ItemLinks.Add(Me.PieTargetDimensionsSeriesBarItem1)
        Me.TargetDimensionsRibbonPageGroup2.ItemLinks.Add(Me.PieTargetDimensionsPointsBarItem1)
        Me.TargetDimensionsRibbonPageGroup2.Name = "TargetDimensionsRibbonPageGroup2"
        Me.DashboardItemDesignRibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup5, Me.ContentArrangementRibbonPageGroup1, Me.PieLabelsRibbonPageGroup1, Me.PieStyleRibbonPageGroup1, Me.ColoringOptionsRibbonPageGroup3})
        Me.DashboardItemDesignRibbonPage5.Name = "DashboardItemDesignRibbonPage5"
        Me.DashboardItemDesignRibbonPage5.Visible = False
        Me.CommonItemDesignRibbonPageGroup5.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup5.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup5.Name = "CommonItemDesignRibbonPageGroup5"
        Me.ContentArrangementRibbonPageGroup1.ItemLinks.Add(Me.ContentAutoArrangeBarItem1)
        Me.ContentArrangementRibbonPageGroup1.ItemLinks.Add(Me.ContentArrangeInColumnsBarItem1)
        Me.ContentArrangementRibbonPageGroup1.ItemLinks.Add(Me.ContentArrangeInRowsBarItem1)
        Me.ContentArrangementRibbonPageGroup1.ItemLinks.Add(Me.ContentArrangementCountBarItem1)
        Me.ContentArrangementRibbonPageGroup1.Name = "ContentArrangementRibbonPageGroup1"
        Me.PieLabelsRibbonPageGroup1.ItemLinks.Add(Me.PieLabelsDataLabelsBarItem1)
        Me.PieLabelsRibbonPageGroup1.ItemLinks.Add(Me.PieLabelPositionBarItem1)
        Me.PieLabelsRibbonPageGroup1.ItemLinks.Add(Me.PieTooltipsBarItem1)
        Me.PieLabelsRibbonPageGroup1.ItemLinks.Add(Me.PieShowCaptionsBarItem1)
        Me.PieLabelsRibbonPageGroup1.Name = "PieLabelsRibbonPageGroup1"
        Me.PieStyleRibbonPageGroup1.ItemLinks.Add(Me.PieStylePieBarItem1)
        Me.PieStyleRibbonPageGroup1.ItemLinks.Add(Me.PieStyleDonutBarItem1)
        Me.PieStyleRibbonPageGroup1.Name = "PieStyleRibbonPageGroup1"
        Me.ColoringOptionsRibbonPageGroup3.ItemLinks.Add(Me.UseGlobalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup3.ItemLinks.Add(Me.UseLocalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup3.ItemLinks.Add(Me.EditActualColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup3.Name = "ColoringOptionsRibbonPageGroup3"
        Me.GaugesToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.GaugesToolsRibbonPageCategory1.Name = "GaugesToolsRibbonPageCategory1"
        Me.GaugesToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage6, Me.DashboardItemDesignRibbonPage6})
        Me.GaugesToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage6.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup6, Me.MasterFilterRibbonPageGroup5, Me.InteractivitySettingsRibbonPageGroup6})
        Me.DataRibbonPage6.Name = "DataRibbonPage6"
        Me.DataRibbonPage6.Visible = False
        Me.FilteringRibbonPageGroup6.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup6.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup6.Name = "FilteringRibbonPageGroup6"
        Me.MasterFilterRibbonPageGroup5.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup5.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup5.ItemLinks.Add(Me.DrillDownBarItem1)
        Me.MasterFilterRibbonPageGroup5.Name = "MasterFilterRibbonPageGroup5"
        Me.InteractivitySettingsRibbonPageGroup6.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup6.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup6.Name = "InteractivitySettingsRibbonPageGroup6"
        Me.DashboardItemDesignRibbonPage6.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup6, Me.ContentArrangementRibbonPageGroup2, Me.GaugeStyleRibbonPageGroup1, Me.GaugesLabelsRibbonPageGroup1})
        Me.DashboardItemDesignRibbonPage6.Name = "DashboardItemDesignRibbonPage6"
        Me.DashboardItemDesignRibbonPage6.Visible = False
        Me.CommonItemDesignRibbonPageGroup6.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup6.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup6.Name = "CommonItemDesignRibbonPageGroup6"
        Me.ContentArrangementRibbonPageGroup2.ItemLinks.Add(Me.ContentAutoArrangeBarItem1)
        Me.ContentArrangementRibbonPageGroup2.ItemLinks.Add(Me.ContentArrangeInColumnsBarItem1)
        Me.ContentArrangementRibbonPageGroup2.ItemLinks.Add(Me.ContentArrangeInRowsBarItem1)
        Me.ContentArrangementRibbonPageGroup2.ItemLinks.Add(Me.ContentArrangementCountBarItem1)
        Me.ContentArrangementRibbonPageGroup2.Name = "ContentArrangementRibbonPageGroup2"
        Me.GaugeStyleRibbonPageGroup1.ItemLinks.Add(Me.GaugeStyleFullCircularBarItem1)
        Me.GaugeStyleRibbonPageGroup1.ItemLinks.Add(Me.GaugeStyleHalfCircularBarItem1)
        Me.GaugeStyleRibbonPageGroup1.ItemLinks.Add(Me.GaugeStyleLeftQuarterCircularBarItem1)
        Me.GaugeStyleRibbonPageGroup1.ItemLinks.Add(Me.GaugeStyleRightQuarterCircularBarItem1)
        Me.GaugeStyleRibbonPageGroup1.ItemLinks.Add(Me.GaugeStyleThreeForthCircularBarItem1)
        Me.GaugeStyleRibbonPageGroup1.ItemLinks.Add(Me.GaugeStyleLinearHorizontalBarItem1)
        Me.GaugeStyleRibbonPageGroup1.ItemLinks.Add(Me.GaugeStyleLinearVerticalBarItem1)
        Me.GaugeStyleRibbonPageGroup1.Name = "GaugeStyleRibbonPageGroup1"
        Me.GaugesLabelsRibbonPageGroup1.ItemLinks.Add(Me.GaugeShowCaptionsBarItem1)
        Me.GaugesLabelsRibbonPageGroup1.Name = "GaugesLabelsRibbonPageGroup1"
        Me.CardsToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.CardsToolsRibbonPageCategory1.Name = "CardsToolsRibbonPageCategory1"
        Me.CardsToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage7, Me.DashboardItemDesignRibbonPage7})
        Me.CardsToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage7.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup7, Me.MasterFilterRibbonPageGroup6, Me.InteractivitySettingsRibbonPageGroup7})
        Me.DataRibbonPage7.Name = "DataRibbonPage7"
        Me.DataRibbonPage7.Visible = False
        Me.FilteringRibbonPageGroup7.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup7.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup7.Name = "FilteringRibbonPageGroup7"
        Me.MasterFilterRibbonPageGroup6.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup6.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup6.ItemLinks.Add(Me.DrillDownBarItem1)
        Me.MasterFilterRibbonPageGroup6.Name = "MasterFilterRibbonPageGroup6"
        Me.InteractivitySettingsRibbonPageGroup7.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup7.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup7.Name = "InteractivitySettingsRibbonPageGroup7"
        Me.DashboardItemDesignRibbonPage7.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup7, Me.ContentArrangementRibbonPageGroup3})
        Me.DashboardItemDesignRibbonPage7.Name = "DashboardItemDesignRibbonPage7"
        Me.DashboardItemDesignRibbonPage7.Visible = False
        Me.CommonItemDesignRibbonPageGroup7.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup7.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup7.Name = "CommonItemDesignRibbonPageGroup7"
        Me.ContentArrangementRibbonPageGroup3.ItemLinks.Add(Me.ContentAutoArrangeBarItem1)
        Me.ContentArrangementRibbonPageGroup3.ItemLinks.Add(Me.ContentArrangeInColumnsBarItem1)
        Me.ContentArrangementRibbonPageGroup3.ItemLinks.Add(Me.ContentArrangeInRowsBarItem1)
        Me.ContentArrangementRibbonPageGroup3.ItemLinks.Add(Me.ContentArrangementCountBarItem1)
        Me.ContentArrangementRibbonPageGroup3.Name = "ContentArrangementRibbonPageGroup3"
        Me.RangeFilterToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.RangeFilterToolsRibbonPageCategory1.Name = "RangeFilterToolsRibbonPageCategory1"
        Me.RangeFilterToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage8, Me.DashboardItemDesignRibbonPage8})
        Me.RangeFilterToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage8.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup8, Me.InteractivitySettingsRibbonPageGroup8})
        Me.DataRibbonPage8.Name = "DataRibbonPage8"
        Me.DataRibbonPage8.Visible = False
        Me.FilteringRibbonPageGroup8.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup8.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup8.Name = "FilteringRibbonPageGroup8"
        Me.InteractivitySettingsRibbonPageGroup8.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup8.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup8.Name = "InteractivitySettingsRibbonPageGroup8"
        Me.DashboardItemDesignRibbonPage8.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup8, Me.RangeFilterSeriesTypeRibbonPageGroup1, Me.RangeFilterInteractivityRibbonPageGroup1, Me.ColoringOptionsRibbonPageGroup4})
        Me.DashboardItemDesignRibbonPage8.Name = "DashboardItemDesignRibbonPage8"
        Me.DashboardItemDesignRibbonPage8.Visible = False
        Me.CommonItemDesignRibbonPageGroup8.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup8.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup8.Name = "CommonItemDesignRibbonPageGroup8"
        Me.RangeFilterSeriesTypeRibbonPageGroup1.ItemLinks.Add(Me.GalleryRangeFilterSeriesTypeItem1)
        Me.RangeFilterSeriesTypeRibbonPageGroup1.Name = "RangeFilterSeriesTypeRibbonPageGroup1"
        Me.RangeFilterInteractivityRibbonPageGroup1.ItemLinks.Add(Me.RangeFilterEditDateTimePeriodsBarItem1)
        Me.RangeFilterInteractivityRibbonPageGroup1.Name = "RangeFilterInteractivityRibbonPageGroup1"
        Me.ColoringOptionsRibbonPageGroup4.ItemLinks.Add(Me.UseGlobalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup4.ItemLinks.Add(Me.UseLocalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup4.ItemLinks.Add(Me.EditActualColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup4.Name = "ColoringOptionsRibbonPageGroup4"
        Me.ChoroplethMapToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.ChoroplethMapToolsRibbonPageCategory1.Name = "ChoroplethMapToolsRibbonPageCategory1"
        Me.ChoroplethMapToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage9, Me.DashboardItemDesignRibbonPage9})
        Me.ChoroplethMapToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage9.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup9, Me.MasterFilterRibbonPageGroup7, Me.InteractivitySettingsRibbonPageGroup9})
        Me.DataRibbonPage9.Name = "DataRibbonPage9"
        Me.DataRibbonPage9.Visible = False
        Me.FilteringRibbonPageGroup9.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup9.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup9.Name = "FilteringRibbonPageGroup9"
        Me.MasterFilterRibbonPageGroup7.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup7.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup7.Name = "MasterFilterRibbonPageGroup7"
        Me.InteractivitySettingsRibbonPageGroup9.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup9.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup9.Name = "InteractivitySettingsRibbonPageGroup9"
        Me.DashboardItemDesignRibbonPage9.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup9, Me.MapShapefileRibbonPageGroup1, Me.MapNavigationPageGroup1, Me.MapShapeLabelsAttributePageGroup1, Me.MapLegendPositionPageGroup1})
        Me.DashboardItemDesignRibbonPage9.Name = "DashboardItemDesignRibbonPage9"
        Me.DashboardItemDesignRibbonPage9.Visible = False
        Me.CommonItemDesignRibbonPageGroup9.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup9.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup9.Name = "CommonItemDesignRibbonPageGroup9"
        Me.MapShapefileRibbonPageGroup1.ItemLinks.Add(Me.MapLoadBarItem1)
        Me.MapShapefileRibbonPageGroup1.ItemLinks.Add(Me.MapImportBarItem1)
        Me.MapShapefileRibbonPageGroup1.ItemLinks.Add(Me.MapDefaultShapefileBarItem1)
        Me.MapShapefileRibbonPageGroup1.Name = "MapShapefileRibbonPageGroup1"
        Me.MapNavigationPageGroup1.ItemLinks.Add(Me.MapLockNavigationBarItem1)
        Me.MapNavigationPageGroup1.ItemLinks.Add(Me.MapFullExtentBarItem1)
        Me.MapNavigationPageGroup1.Name = "MapNavigationPageGroup1"
        Me.MapShapeLabelsAttributePageGroup1.ItemLinks.Add(Me.ChoroplethMapShapeLabelsAttributeBarItem1)
        Me.MapShapeLabelsAttributePageGroup1.Name = "MapShapeLabelsAttributePageGroup1"
        Me.MapLegendPositionPageGroup1.ItemLinks.Add(Me.MapShowLegendBarItem1)
        Me.MapLegendPositionPageGroup1.ItemLinks.Add(Me.GalleryMapLegendPositionItem1)
        Me.MapLegendPositionPageGroup1.Name = "MapLegendPositionPageGroup1"
        Me.GeoPointMapToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.GeoPointMapToolsRibbonPageCategory1.Name = "GeoPointMapToolsRibbonPageCategory1"
        Me.GeoPointMapToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage10, Me.DashboardItemDesignRibbonPage10})
        Me.GeoPointMapToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage10.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup10, Me.MasterFilterRibbonPageGroup8, Me.InteractivitySettingsRibbonPageGroup10, Me.GeoPointMapClusterizationRibbonPageGroup1})
        Me.DataRibbonPage10.Name = "DataRibbonPage10"
        Me.DataRibbonPage10.Visible = False
    End Sub
End Class
End Namespace
