Imports DevExpress.DashboardWin.Bars
Imports DevExpress.Utils

Namespace allaNia
Partial Public Class Dashboard
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GaugeStyleLinearHorizontalBarItem1 As GaugeStyleLinearHorizontalBarItem
    Friend WithEvents GaugeStyleLinearVerticalBarItem1 As GaugeStyleLinearVerticalBarItem
    Friend WithEvents GaugeShowCaptionsBarItem1 As GaugeShowCaptionsBarItem
    Friend WithEvents CardsToolsBar1 As CardsToolsBar
    Friend WithEvents RangeFilterToolsBar1 As RangeFilterToolsBar
    Friend WithEvents GalleryRangeFilterSeriesTypeItem1 As GalleryRangeFilterSeriesTypeItem
    Friend WithEvents RangeFilterEditDateTimePeriodsBarItem1 As RangeFilterEditDateTimePeriodsBarItem
    Friend WithEvents ChoroplethMapToolsBar1 As ChoroplethMapToolsBar
    Friend WithEvents MapLoadBarItem1 As MapLoadBarItem
    Friend WithEvents MapImportBarItem1 As MapImportBarItem
    Friend WithEvents MapDefaultShapefileBarItem1 As MapDefaultShapefileBarItem
    Friend WithEvents MapWorldCountriesBarItem1 As MapWorldCountriesBarItem
    Friend WithEvents MapEuropeBarItem1 As MapEuropeBarItem
    Friend WithEvents MapAsiaBarItem1 As MapAsiaBarItem
    Friend WithEvents MapNorthAmericaBarItem1 As MapNorthAmericaBarItem
    Friend WithEvents MapSouthAmericaBarItem1 As MapSouthAmericaBarItem
    Friend WithEvents MapAfricaBarItem1 As MapAfricaBarItem
    Friend WithEvents MapUSABarItem1 As MapUSABarItem
    Friend WithEvents MapCanadaBarItem1 As MapCanadaBarItem
    Friend WithEvents MapLockNavigationBarItem1 As MapLockNavigationBarItem
    Friend WithEvents MapFullExtentBarItem1 As MapFullExtentBarItem
    Friend WithEvents ChoroplethMapShapeLabelsAttributeBarItem1 As ChoroplethMapShapeLabelsAttributeBarItem
    Friend WithEvents MapShowLegendBarItem1 As MapShowLegendBarItem
    Friend WithEvents GalleryMapLegendPositionItem1 As GalleryMapLegendPositionItem
    Friend WithEvents GeoPointMapToolsBar1 As GeoPointMapToolsBar
    Friend WithEvents GeoPointMapClusterizationBarItem1 As GeoPointMapClusterizationBarItem
    Friend WithEvents MapShapeTitleAttributeBarItem1 As MapShapeTitleAttributeBarItem
    Friend WithEvents BubbleMapToolsBar1 As BubbleMapToolsBar
    Friend WithEvents ChangeWeightedLegendTypeBarItem1 As ChangeWeightedLegendTypeBarItem
    Friend WithEvents WeightedLegendNoneBarItem1 As WeightedLegendNoneBarItem
    Friend WithEvents WeightedLegendLinearBarItem1 As WeightedLegendLinearBarItem
    Friend WithEvents WeightedLegendNestedBarItem1 As WeightedLegendNestedBarItem
    Friend WithEvents GalleryWeightedLegendPositionItem1 As GalleryWeightedLegendPositionItem
    Friend WithEvents PieMapToolsBar1 As PieMapToolsBar
    Friend WithEvents PieMapIsWeightedBarItem1 As PieMapIsWeightedBarItem
    Friend WithEvents FilterElementToolsBar1 As FilterElementToolsBar
    Friend WithEvents ComboBoxStandardTypeBarItem1 As ComboBoxStandardTypeBarItem
    Friend WithEvents ComboBoxCheckedTypeBarItem1 As ComboBoxCheckedTypeBarItem
    Friend WithEvents ListBoxCheckedTypeBarItem1 As ListBoxCheckedTypeBarItem
    Friend WithEvents ListBoxRadioTypeBarItem1 As ListBoxRadioTypeBarItem
    Friend WithEvents FilterElementShowAllValueBarItem1 As FilterElementShowAllValueBarItem
    Friend WithEvents FilterElementEnableSearchBarItem1 As FilterElementEnableSearchBarItem
    Friend WithEvents TreeViewAutoExpandBarItem1 As TreeViewAutoExpandBarItem
    Friend WithEvents BoundImageToolsBar1 As BoundImageToolsBar
    Friend WithEvents ImageSizeModeClipBarItem1 As ImageSizeModeClipBarItem
    Friend WithEvents ImageSizeModeStretchBarItem1 As ImageSizeModeStretchBarItem
    Friend WithEvents ImageSizeModeSqueezeBarItem1 As ImageSizeModeSqueezeBarItem
    Friend WithEvents ImageSizeModeZoomBarItem1 As ImageSizeModeZoomBarItem
    Friend WithEvents ImageAlignmentTopLeftBarItem1 As ImageAlignmentTopLeftBarItem
    Friend WithEvents ImageAlignmentCenterLeftBarItem1 As ImageAlignmentCenterLeftBarItem
    Friend WithEvents ImageAlignmentBottomLeftBarItem1 As ImageAlignmentBottomLeftBarItem
    Friend WithEvents ImageAlignmentTopCenterBarItem1 As ImageAlignmentTopCenterBarItem
    Friend WithEvents ImageAlignmentCenterCenterBarItem1 As ImageAlignmentCenterCenterBarItem
    Friend WithEvents ImageAlignmentBottomCenterBarItem1 As ImageAlignmentBottomCenterBarItem
    Friend WithEvents ImageAlignmentTopRightBarItem1 As ImageAlignmentTopRightBarItem
    Friend WithEvents ImageAlignmentCenterRightBarItem1 As ImageAlignmentCenterRightBarItem
    Friend WithEvents ImageAlignmentBottomRightBarItem1 As ImageAlignmentBottomRightBarItem
    Friend WithEvents TextBoxToolsBar1 As TextBoxToolsBar
    Friend WithEvents TextBoxEditTextBarItem1 As TextBoxEditTextBarItem
    Friend WithEvents TextBoxInsertFieldBarItem1 As TextBoxInsertFieldBarItem
    Friend WithEvents TreemapToolsBar1 As TreemapToolsBar
    Friend WithEvents TreemapSliceAndDiceLayoutAlgorithmBarItem1 As TreemapSliceAndDiceLayoutAlgorithmBarItem
    Friend WithEvents TreemapSquarifiedLayoutAlgorithmBarItem1 As TreemapSquarifiedLayoutAlgorithmBarItem
End Class
End Namespace
