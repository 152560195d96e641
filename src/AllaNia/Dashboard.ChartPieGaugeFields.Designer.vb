Namespace allaNia
Partial Class Dashboard
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GridAutoFitToGridColumnWidthModeBarItem1 As DevExpress.DashboardWin.Bars.GridAutoFitToGridColumnWidthModeBarItem
    Friend WithEvents ManualGridColumnWidthModeBarItem1 As DevExpress.DashboardWin.Bars.ManualGridColumnWidthModeBarItem
    Friend WithEvents ChartToolsBar1 As DevExpress.DashboardWin.Bars.ChartToolsBar
    Friend WithEvents ChartTargetDimensionsArgumentsBarItem1 As DevExpress.DashboardWin.Bars.ChartTargetDimensionsArgumentsBarItem
    Friend WithEvents ChartTargetDimensionsSeriesBarItem1 As DevExpress.DashboardWin.Bars.ChartTargetDimensionsSeriesBarItem
    Friend WithEvents ChartTargetDimensionsPointsBarItem1 As DevExpress.DashboardWin.Bars.ChartTargetDimensionsPointsBarItem
    Friend WithEvents ChartRotateBarItem1 As DevExpress.DashboardWin.Bars.ChartRotateBarItem
    Friend WithEvents ChartXAxisSettingsBarItem1 As DevExpress.DashboardWin.Bars.ChartXAxisSettingsBarItem
    Friend WithEvents ChartYAxisSettingsBarItem1 As DevExpress.DashboardWin.Bars.ChartYAxisSettingsBarItem
    Friend WithEvents ChartShowLegendBarItem1 As DevExpress.DashboardWin.Bars.ChartShowLegendBarItem
    Friend WithEvents GalleryChartLegendPositionItem1 As DevExpress.DashboardWin.Bars.GalleryChartLegendPositionItem
    Friend WithEvents GalleryChartSeriesTypeItem1 As DevExpress.DashboardWin.Bars.GalleryChartSeriesTypeItem
    Friend WithEvents UseGlobalColorsBarItem1 As DevExpress.DashboardWin.Bars.UseGlobalColorsBarItem
    Friend WithEvents UseLocalColorsBarItem1 As DevExpress.DashboardWin.Bars.UseLocalColorsBarItem
    Friend WithEvents EditActualColorsBarItem1 As DevExpress.DashboardWin.Bars.EditActualColorsBarItem
    Friend WithEvents ScatterChartToolsBar1 As DevExpress.DashboardWin.Bars.ScatterChartToolsBar
    Friend WithEvents ScatterChartRotateBarItem1 As DevExpress.DashboardWin.Bars.ScatterChartRotateBarItem
    Friend WithEvents ScatterChartXAxisSettingsBarItem1 As DevExpress.DashboardWin.Bars.ScatterChartXAxisSettingsBarItem
    Friend WithEvents ScatterChartYAxisSettingsBarItem1 As DevExpress.DashboardWin.Bars.ScatterChartYAxisSettingsBarItem
    Friend WithEvents ScatterChartPointLabelOptionsBarItem1 As DevExpress.DashboardWin.Bars.ScatterChartPointLabelOptionsBarItem
    Friend WithEvents ScatterChartShowLegendBarItem1 As DevExpress.DashboardWin.Bars.ScatterChartShowLegendBarItem
    Friend WithEvents GalleryScatterChartLegendPositionItem1 As DevExpress.DashboardWin.Bars.GalleryScatterChartLegendPositionItem
    Friend WithEvents PiesToolsBar1 As DevExpress.DashboardWin.Bars.PiesToolsBar
    Friend WithEvents PieTargetDimensionsArgumentsBarItem1 As DevExpress.DashboardWin.Bars.PieTargetDimensionsArgumentsBarItem
    Friend WithEvents PieTargetDimensionsSeriesBarItem1 As DevExpress.DashboardWin.Bars.PieTargetDimensionsSeriesBarItem
    Friend WithEvents PieTargetDimensionsPointsBarItem1 As DevExpress.DashboardWin.Bars.PieTargetDimensionsPointsBarItem
    Friend WithEvents ContentAutoArrangeBarItem1 As DevExpress.DashboardWin.Bars.ContentAutoArrangeBarItem
    Friend WithEvents ContentArrangeInColumnsBarItem1 As DevExpress.DashboardWin.Bars.ContentArrangeInColumnsBarItem
    Friend WithEvents ContentArrangeInRowsBarItem1 As DevExpress.DashboardWin.Bars.ContentArrangeInRowsBarItem
    Friend WithEvents ContentArrangementCountBarItem1 As DevExpress.DashboardWin.Bars.ContentArrangementCountBarItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents PieLabelsDataLabelsBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsBarItem
    Friend WithEvents PieLabelsDataLabelsNoneBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsNoneBarItem
    Friend WithEvents PieLabelsDataLabelArgumentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelArgumentBarItem
    Friend WithEvents PieLabelsDataLabelsValueBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsValueBarItem
    Friend WithEvents PieLabelsDataLabelsArgumentAndValueBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsArgumentAndValueBarItem
    Friend WithEvents PieLabelsDataLabelsPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsPercentBarItem
    Friend WithEvents PieLabelsDataLabelsValueAndPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsValueAndPercentBarItem
    Friend WithEvents PieLabelsDataLabelsArgumentAndPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsArgumentAndPercentBarItem
    Friend WithEvents PieLabelsDataLabelsArgumentValueAndPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsDataLabelsArgumentValueAndPercentBarItem
    Friend WithEvents PieLabelPositionBarItem1 As DevExpress.DashboardWin.Bars.PieLabelPositionBarItem
    Friend WithEvents PieLabelPositionOutsideBarItem1 As DevExpress.DashboardWin.Bars.PieLabelPositionOutsideBarItem
    Friend WithEvents PieLabelPositionInsideBarItem1 As DevExpress.DashboardWin.Bars.PieLabelPositionInsideBarItem
    Friend WithEvents PieTooltipsBarItem1 As DevExpress.DashboardWin.Bars.PieTooltipsBarItem
    Friend WithEvents PieLabelsTooltipsNoneBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsNoneBarItem
    Friend WithEvents PieLabelsTooltipsArgumentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsArgumentBarItem
    Friend WithEvents PieLabelsTooltipsValueBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsValueBarItem
    Friend WithEvents PieLabelsTooltipsArgumentAndValueBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsArgumentAndValueBarItem
    Friend WithEvents PieLabelsTooltipsPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsPercentBarItem
    Friend WithEvents PieLabelsTooltipsValueAndPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsValueAndPercentBarItem
    Friend WithEvents PieLabelsTooltipsArgumentAndPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsArgumentAndPercentBarItem
    Friend WithEvents PieLabelsTooltipsArgumentValueAndPercentBarItem1 As DevExpress.DashboardWin.Bars.PieLabelsTooltipsArgumentValueAndPercentBarItem
    Friend WithEvents PieStylePieBarItem1 As DevExpress.DashboardWin.Bars.PieStylePieBarItem
    Friend WithEvents PieStyleDonutBarItem1 As DevExpress.DashboardWin.Bars.PieStyleDonutBarItem
    Friend WithEvents PieShowCaptionsBarItem1 As DevExpress.DashboardWin.Bars.PieShowCaptionsBarItem
    Friend WithEvents GaugesToolsBar1 As DevExpress.DashboardWin.Bars.GaugesToolsBar
    Friend WithEvents GaugeStyleFullCircularBarItem1 As DevExpress.DashboardWin.Bars.GaugeStyleFullCircularBarItem
    Friend WithEvents GaugeStyleHalfCircularBarItem1 As DevExpress.DashboardWin.Bars.GaugeStyleHalfCircularBarItem
    Friend WithEvents GaugeStyleLeftQuarterCircularBarItem1 As DevExpress.DashboardWin.Bars.GaugeStyleLeftQuarterCircularBarItem
    Friend WithEvents GaugeStyleRightQuarterCircularBarItem1 As DevExpress.DashboardWin.Bars.GaugeStyleRightQuarterCircularBarItem
    Friend WithEvents GaugeStyleThreeForthCircularBarItem1 As DevExpress.DashboardWin.Bars.GaugeStyleThreeForthCircularBarItem
End Class
End Namespace
