Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Dim ChartInsideHorizontalLegendGalleryGroup18 As DevExpress.DashboardWin.Bars.ChartInsideHorizontalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartInsideHorizontalLegendGalleryGroup()
        Dim ChartLegendInsideTopLeftHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftHorizontalGalleryItem()
        Dim ChartLegendInsideTopCenterHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterHorizontalGalleryItem()
        Dim ChartLegendInsideTopRightHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightHorizontalGalleryItem()
        Dim ChartLegendInsideBottomLeftHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftHorizontalGalleryItem()
        Dim ChartLegendInsideBottomCenterHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterHorizontalGalleryItem()
        Dim ChartLegendInsideBottomRightHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightHorizontalGalleryItem()
        Dim ChartInsideVerticalLegendGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartInsideVerticalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartInsideVerticalLegendGalleryGroup()
        Dim ChartLegendInsideTopLeftVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftVerticalGalleryItem()
        Dim ChartLegendInsideTopCenterVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterVerticalGalleryItem()
        Dim ChartLegendInsideTopRightVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightVerticalGalleryItem()
        Dim ChartLegendInsideBottomLeftVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftVerticalGalleryItem()
        Dim ChartLegendInsideBottomCenterVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterVerticalGalleryItem()
        Dim ChartLegendInsideBottomRightVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightVerticalGalleryItem()
        Dim ChartOutsideHorizontalLegendGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartOutsideHorizontalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartOutsideHorizontalLegendGalleryGroup()
        Dim ChartLegendOutsideTopLeftHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftHorizontalGalleryItem()
        Dim ChartLegendOutsideTopCenterHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopCenterHorizontalGalleryItem()
        Dim ChartLegendOutsideTopRightHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomLeftHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomCenterHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomCenterHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomRightHorizontalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightHorizontalGalleryItem()
        Dim ChartOutsideVerticalLegendGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartOutsideVerticalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartOutsideVerticalLegendGalleryGroup()
        Dim ChartLegendOutsideTopLeftVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftVerticalGalleryItem()
        Dim ChartLegendOutsideTopRightVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightVerticalGalleryItem()
        Dim ChartLegendOutsideBottomLeftVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftVerticalGalleryItem()
        Dim ChartLegendOutsideBottomRightVerticalGalleryItem3 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightVerticalGalleryItem()
        Dim ChartBarSeriesGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartBarSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.ChartBarSeriesGalleryGroup()
        Dim ChartBarSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartBarSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartBarSeriesGalleryItem()
        Dim ChartStackedBarSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartStackedBarSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartStackedBarSeriesGalleryItem()
        Dim ChartFullStackedBarSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartFullStackedBarSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartFullStackedBarSeriesGalleryItem()
        Dim ChartPointLineSeriesGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartPointLineSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.ChartPointLineSeriesGalleryGroup()
        Dim ChartPointSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartPointSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartPointSeriesGalleryItem()
        Dim ChartLineSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartLineSeriesGalleryItem()
        Dim ChartStackedLineSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartStackedLineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartStackedLineSeriesGalleryItem()
        Dim ChartFullStackedLineSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartFullStackedLineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartFullStackedLineSeriesGalleryItem()
        Dim ChartStepLineSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartStepLineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartStepLineSeriesGalleryItem()
        Dim ChartSplineSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartSplineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartSplineSeriesGalleryItem()
        Dim ChartAreaSeriesGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartAreaSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.ChartAreaSeriesGalleryGroup()
        Dim ChartAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartAreaSeriesGalleryItem()
        Dim ChartStackedAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartStackedAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartStackedAreaSeriesGalleryItem()
        Dim ChartFullStackedAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartFullStackedAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartFullStackedAreaSeriesGalleryItem()
        Dim ChartStepAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartStepAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartStepAreaSeriesGalleryItem()
        Dim ChartSplineAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartSplineAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartSplineAreaSeriesGalleryItem()
        Dim ChartStackedSplineAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartStackedSplineAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartStackedSplineAreaSeriesGalleryItem()
        Dim ChartFullStackedSplineAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartFullStackedSplineAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartFullStackedSplineAreaSeriesGalleryItem()
        Dim ChartRangeSeriesGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartRangeSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.ChartRangeSeriesGalleryGroup()
        Dim ChartSideBySideRangeBarSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartSideBySideRangeBarSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartSideBySideRangeBarSeriesGalleryItem()
        Dim ChartRangeAreaSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartRangeAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartRangeAreaSeriesGalleryItem()
        Dim ChartBubbleSeriesGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartBubbleSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.ChartBubbleSeriesGalleryGroup()
        Dim ChartWeightedSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartWeightedSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartWeightedSeriesGalleryItem()
        Dim ChartFinancialSeriesGalleryGroup4 As DevExpress.DashboardWin.Bars.ChartFinancialSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.ChartFinancialSeriesGalleryGroup()
        Dim ChartHighLowCloseSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartHighLowCloseSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartHighLowCloseSeriesGalleryItem()
        Dim ChartCandleStickSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartCandleStickSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartCandleStickSeriesGalleryItem()
        Dim ChartStockSeriesGalleryItem4 As DevExpress.DashboardWin.Bars.ChartStockSeriesGalleryItem = New DevExpress.DashboardWin.Bars.ChartStockSeriesGalleryItem()
        Dim ChartInsideHorizontalLegendGalleryGroup19 As DevExpress.DashboardWin.Bars.ChartInsideHorizontalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartInsideHorizontalLegendGalleryGroup()
        Dim ChartLegendInsideTopLeftHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftHorizontalGalleryItem()
        Dim ChartLegendInsideTopCenterHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterHorizontalGalleryItem()
        Dim ChartLegendInsideTopRightHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightHorizontalGalleryItem()
        Dim ChartLegendInsideBottomLeftHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftHorizontalGalleryItem()
        Dim ChartLegendInsideBottomCenterHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterHorizontalGalleryItem()
        Dim ChartLegendInsideBottomRightHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightHorizontalGalleryItem()
        Dim ChartInsideVerticalLegendGalleryGroup5 As DevExpress.DashboardWin.Bars.ChartInsideVerticalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartInsideVerticalLegendGalleryGroup()
        Dim ChartLegendInsideTopLeftVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftVerticalGalleryItem()
        Dim ChartLegendInsideTopCenterVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterVerticalGalleryItem()
        Dim ChartLegendInsideTopRightVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightVerticalGalleryItem()
        Dim ChartLegendInsideBottomLeftVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftVerticalGalleryItem()
        Dim ChartLegendInsideBottomCenterVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterVerticalGalleryItem()
        Dim ChartLegendInsideBottomRightVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightVerticalGalleryItem()
        Dim ChartOutsideHorizontalLegendGalleryGroup5 As DevExpress.DashboardWin.Bars.ChartOutsideHorizontalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartOutsideHorizontalLegendGalleryGroup()
        Dim ChartLegendOutsideTopLeftHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftHorizontalGalleryItem()
        Dim ChartLegendOutsideTopCenterHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopCenterHorizontalGalleryItem()
        Dim ChartLegendOutsideTopRightHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomLeftHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomCenterHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomCenterHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomRightHorizontalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightHorizontalGalleryItem()
        Dim ChartOutsideVerticalLegendGalleryGroup5 As DevExpress.DashboardWin.Bars.ChartOutsideVerticalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartOutsideVerticalLegendGalleryGroup()
        Dim ChartLegendOutsideTopLeftVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftVerticalGalleryItem()
        Dim ChartLegendOutsideTopRightVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightVerticalGalleryItem()
        Dim ChartLegendOutsideBottomLeftVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftVerticalGalleryItem()
        Dim ChartLegendOutsideBottomRightVerticalGalleryItem4 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightVerticalGalleryItem()
        '
        'PivotColumnTotalsPositionBarItem1
        '
        Me.PivotColumnTotalsPositionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotColumnTotalsPositionNearBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotColumnTotalsPositionFarBarItem1)})
        Me.PivotColumnTotalsPositionBarItem1.Name = "PivotColumnTotalsPositionBarItem1"
        Me.PivotColumnTotalsPositionBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'PivotColumnTotalsPositionNearBarItem1
        '
        Me.PivotColumnTotalsPositionNearBarItem1.Id = 109
        Me.PivotColumnTotalsPositionNearBarItem1.Name = "PivotColumnTotalsPositionNearBarItem1"
        '
        'PivotColumnTotalsPositionFarBarItem1
        '
        Me.PivotColumnTotalsPositionFarBarItem1.Id = 110
        Me.PivotColumnTotalsPositionFarBarItem1.Name = "PivotColumnTotalsPositionFarBarItem1"
        '
        'PivotValuesPositionBarItem1
        '
        Me.PivotValuesPositionBarItem1.Id = 111
        Me.PivotValuesPositionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotValuesPositionColumnsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotValuesPositionRowsBarItem1)})
        Me.PivotValuesPositionBarItem1.Name = "PivotValuesPositionBarItem1"
        Me.PivotValuesPositionBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'PivotValuesPositionColumnsBarItem1
        '
        Me.PivotValuesPositionColumnsBarItem1.Id = 112
        Me.PivotValuesPositionColumnsBarItem1.Name = "PivotValuesPositionColumnsBarItem1"
        '
        'PivotValuesPositionRowsBarItem1
        '
        Me.PivotValuesPositionRowsBarItem1.Id = 113
        Me.PivotValuesPositionRowsBarItem1.Name = "PivotValuesPositionRowsBarItem1"
        '
        'PivotResetLayoutOptionsBarItem1
        '
        Me.PivotResetLayoutOptionsBarItem1.Id = 114
        Me.PivotResetLayoutOptionsBarItem1.Name = "PivotResetLayoutOptionsBarItem1"
        '
        'MasterFilterBarItem1
        '
        Me.MasterFilterBarItem1.Id = 115
        Me.MasterFilterBarItem1.Name = "MasterFilterBarItem1"
        '
        'MultipleValuesMasterFilterBarItem1
        '
        Me.MultipleValuesMasterFilterBarItem1.Id = 116
        Me.MultipleValuesMasterFilterBarItem1.Name = "MultipleValuesMasterFilterBarItem1"
        '
        'DrillDownBarItem1
        '
        Me.DrillDownBarItem1.Id = 117
        Me.DrillDownBarItem1.Name = "DrillDownBarItem1"
        '
        'CrossDataSourceFilteringBarItem1
        '
        Me.CrossDataSourceFilteringBarItem1.Id = 118
        Me.CrossDataSourceFilteringBarItem1.Name = "CrossDataSourceFilteringBarItem1"
        '
        'GridHorizontalLinesBarItem1
        '
        Me.GridHorizontalLinesBarItem1.Id = 119
        Me.GridHorizontalLinesBarItem1.Name = "GridHorizontalLinesBarItem1"
        '
        'GridVerticalLinesBarItem1
        '
        Me.GridVerticalLinesBarItem1.Id = 120
        Me.GridVerticalLinesBarItem1.Name = "GridVerticalLinesBarItem1"
        '
        'GridBandedRowsBarItem1
        '
        Me.GridBandedRowsBarItem1.Id = 121
        Me.GridBandedRowsBarItem1.Name = "GridBandedRowsBarItem1"
        '
        'GridMergeCellsBarItem1
        '
        Me.GridMergeCellsBarItem1.Id = 122
        Me.GridMergeCellsBarItem1.Name = "GridMergeCellsBarItem1"
        '
        'GridColumnHeadersBarItem1
        '
        Me.GridColumnHeadersBarItem1.Id = 123
        Me.GridColumnHeadersBarItem1.Name = "GridColumnHeadersBarItem1"
        '
        'GridWordWrapBarItem1
        '
        Me.GridWordWrapBarItem1.Id = 124
        Me.GridWordWrapBarItem1.Name = "GridWordWrapBarItem1"
        '
        'GridAutoFitToContentsColumnWidthModeBarItem1
        '
        Me.GridAutoFitToContentsColumnWidthModeBarItem1.Id = 125
        Me.GridAutoFitToContentsColumnWidthModeBarItem1.Name = "GridAutoFitToContentsColumnWidthModeBarItem1"
        '
        'GridAutoFitToGridColumnWidthModeBarItem1
        '
        Me.GridAutoFitToGridColumnWidthModeBarItem1.Id = 126
        Me.GridAutoFitToGridColumnWidthModeBarItem1.Name = "GridAutoFitToGridColumnWidthModeBarItem1"
        '
        'ManualGridColumnWidthModeBarItem1
        '
        Me.ManualGridColumnWidthModeBarItem1.Id = 127
        Me.ManualGridColumnWidthModeBarItem1.Name = "ManualGridColumnWidthModeBarItem1"
        '
        'ChartTargetDimensionsArgumentsBarItem1
        '
        Me.ChartTargetDimensionsArgumentsBarItem1.Id = 128
        Me.ChartTargetDimensionsArgumentsBarItem1.Name = "ChartTargetDimensionsArgumentsBarItem1"
        '
        'ChartTargetDimensionsSeriesBarItem1
        '
        Me.ChartTargetDimensionsSeriesBarItem1.Id = 129
        Me.ChartTargetDimensionsSeriesBarItem1.Name = "ChartTargetDimensionsSeriesBarItem1"
        '
        'ChartTargetDimensionsPointsBarItem1
        '
        Me.ChartTargetDimensionsPointsBarItem1.Id = 130
        Me.ChartTargetDimensionsPointsBarItem1.Name = "ChartTargetDimensionsPointsBarItem1"
        '
        'ChartRotateBarItem1
        '
        Me.ChartRotateBarItem1.Id = 131
        Me.ChartRotateBarItem1.Name = "ChartRotateBarItem1"
        '
        'ChartXAxisSettingsBarItem1
        '
        Me.ChartXAxisSettingsBarItem1.Id = 132
        Me.ChartXAxisSettingsBarItem1.Name = "ChartXAxisSettingsBarItem1"
        '
        'ChartYAxisSettingsBarItem1
        '
        Me.ChartYAxisSettingsBarItem1.Id = 133
        Me.ChartYAxisSettingsBarItem1.Name = "ChartYAxisSettingsBarItem1"
        '
        'ChartShowLegendBarItem1
        '
        Me.ChartShowLegendBarItem1.Id = 134
        Me.ChartShowLegendBarItem1.Name = "ChartShowLegendBarItem1"
        '
        'GalleryChartLegendPositionItem1
        '
        CType(Me.GalleryChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 3
        ChartLegendInsideTopLeftHorizontalGalleryItem3.Caption = ""
        ChartLegendInsideTopLeftHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image35"), System.Drawing.Image)
        ChartLegendInsideTopCenterHorizontalGalleryItem3.Caption = ""
        ChartLegendInsideTopCenterHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image36"), System.Drawing.Image)
        ChartLegendInsideTopRightHorizontalGalleryItem3.Caption = ""
        ChartLegendInsideTopRightHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image37"), System.Drawing.Image)
        ChartLegendInsideBottomLeftHorizontalGalleryItem3.Caption = ""
        ChartLegendInsideBottomLeftHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image38"), System.Drawing.Image)
        ChartLegendInsideBottomCenterHorizontalGalleryItem3.Caption = ""
        ChartLegendInsideBottomCenterHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image39"), System.Drawing.Image)
        ChartLegendInsideBottomRightHorizontalGalleryItem3.Caption = ""
        ChartLegendInsideBottomRightHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image40"), System.Drawing.Image)
        ChartInsideHorizontalLegendGalleryGroup18.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendInsideTopLeftHorizontalGalleryItem3, ChartLegendInsideTopCenterHorizontalGalleryItem3, ChartLegendInsideTopRightHorizontalGalleryItem3, ChartLegendInsideBottomLeftHorizontalGalleryItem3, ChartLegendInsideBottomCenterHorizontalGalleryItem3, ChartLegendInsideBottomRightHorizontalGalleryItem3})
        ChartLegendInsideTopLeftVerticalGalleryItem3.Caption = ""
        ChartLegendInsideTopLeftVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image41"), System.Drawing.Image)
        ChartLegendInsideTopCenterVerticalGalleryItem3.Caption = ""
        ChartLegendInsideTopCenterVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image42"), System.Drawing.Image)
        ChartLegendInsideTopRightVerticalGalleryItem3.Caption = ""
        ChartLegendInsideTopRightVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image43"), System.Drawing.Image)
        ChartLegendInsideBottomLeftVerticalGalleryItem3.Caption = ""
        ChartLegendInsideBottomLeftVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image44"), System.Drawing.Image)
        ChartLegendInsideBottomCenterVerticalGalleryItem3.Caption = ""
        ChartLegendInsideBottomCenterVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image45"), System.Drawing.Image)
        ChartLegendInsideBottomRightVerticalGalleryItem3.Caption = ""
        ChartLegendInsideBottomRightVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image46"), System.Drawing.Image)
        ChartInsideVerticalLegendGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendInsideTopLeftVerticalGalleryItem3, ChartLegendInsideTopCenterVerticalGalleryItem3, ChartLegendInsideTopRightVerticalGalleryItem3, ChartLegendInsideBottomLeftVerticalGalleryItem3, ChartLegendInsideBottomCenterVerticalGalleryItem3, ChartLegendInsideBottomRightVerticalGalleryItem3})
        ChartLegendOutsideTopLeftHorizontalGalleryItem3.Caption = ""
        ChartLegendOutsideTopLeftHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image47"), System.Drawing.Image)
        ChartLegendOutsideTopCenterHorizontalGalleryItem3.Caption = ""
        ChartLegendOutsideTopCenterHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image48"), System.Drawing.Image)
        ChartLegendOutsideTopRightHorizontalGalleryItem3.Caption = ""
        ChartLegendOutsideTopRightHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image49"), System.Drawing.Image)
        ChartLegendOutsideBottomLeftHorizontalGalleryItem3.Caption = ""
        ChartLegendOutsideBottomLeftHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image50"), System.Drawing.Image)
        ChartLegendOutsideBottomCenterHorizontalGalleryItem3.Caption = ""
        ChartLegendOutsideBottomCenterHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image51"), System.Drawing.Image)
        ChartLegendOutsideBottomRightHorizontalGalleryItem3.Caption = ""
        ChartLegendOutsideBottomRightHorizontalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image52"), System.Drawing.Image)
        ChartOutsideHorizontalLegendGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendOutsideTopLeftHorizontalGalleryItem3, ChartLegendOutsideTopCenterHorizontalGalleryItem3, ChartLegendOutsideTopRightHorizontalGalleryItem3, ChartLegendOutsideBottomLeftHorizontalGalleryItem3, ChartLegendOutsideBottomCenterHorizontalGalleryItem3, ChartLegendOutsideBottomRightHorizontalGalleryItem3})
        ChartLegendOutsideTopLeftVerticalGalleryItem3.Caption = ""
        ChartLegendOutsideTopLeftVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image53"), System.Drawing.Image)
        ChartLegendOutsideTopRightVerticalGalleryItem3.Caption = ""
        ChartLegendOutsideTopRightVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image54"), System.Drawing.Image)
        ChartLegendOutsideBottomLeftVerticalGalleryItem3.Caption = ""
        ChartLegendOutsideBottomLeftVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image55"), System.Drawing.Image)
        ChartLegendOutsideBottomRightVerticalGalleryItem3.Caption = ""
        ChartLegendOutsideBottomRightVerticalGalleryItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image56"), System.Drawing.Image)
        ChartOutsideVerticalLegendGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendOutsideTopLeftVerticalGalleryItem3, ChartLegendOutsideTopRightVerticalGalleryItem3, ChartLegendOutsideBottomLeftVerticalGalleryItem3, ChartLegendOutsideBottomRightVerticalGalleryItem3})
        CType(Me.GalleryChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartInsideHorizontalLegendGalleryGroup18, ChartInsideVerticalLegendGalleryGroup4, ChartOutsideHorizontalLegendGalleryGroup4, ChartOutsideVerticalLegendGalleryGroup4})
        CType(Me.GalleryChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.InRibbonGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.GalleryChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 8
        Me.GalleryChartLegendPositionItem1.Id = 135
        Me.GalleryChartLegendPositionItem1.Name = "GalleryChartLegendPositionItem1"
        '
        'GalleryChartSeriesTypeItem1
        '
        ChartBarSeriesGalleryItem4.Caption = ""
        ChartBarSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image57"), System.Drawing.Image)
        ChartStackedBarSeriesGalleryItem4.Caption = ""
        ChartStackedBarSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image58"), System.Drawing.Image)
        ChartFullStackedBarSeriesGalleryItem4.Caption = ""
        ChartFullStackedBarSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image59"), System.Drawing.Image)
        ChartBarSeriesGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartBarSeriesGalleryItem4, ChartStackedBarSeriesGalleryItem4, ChartFullStackedBarSeriesGalleryItem4})
        ChartPointSeriesGalleryItem4.Caption = ""
        ChartPointSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image60"), System.Drawing.Image)
        ChartLineSeriesGalleryItem4.Caption = ""
        ChartLineSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image61"), System.Drawing.Image)
        ChartStackedLineSeriesGalleryItem4.Caption = ""
        ChartStackedLineSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image62"), System.Drawing.Image)
        ChartFullStackedLineSeriesGalleryItem4.Caption = ""
        ChartFullStackedLineSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image63"), System.Drawing.Image)
        ChartStepLineSeriesGalleryItem4.Caption = ""
        ChartStepLineSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image64"), System.Drawing.Image)
        ChartSplineSeriesGalleryItem4.Caption = ""
        ChartSplineSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image65"), System.Drawing.Image)
        ChartPointLineSeriesGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartPointSeriesGalleryItem4, ChartLineSeriesGalleryItem4, ChartStackedLineSeriesGalleryItem4, ChartFullStackedLineSeriesGalleryItem4, ChartStepLineSeriesGalleryItem4, ChartSplineSeriesGalleryItem4})
        ChartAreaSeriesGalleryItem4.Caption = ""
        ChartAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image66"), System.Drawing.Image)
        ChartStackedAreaSeriesGalleryItem4.Caption = ""
        ChartStackedAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image67"), System.Drawing.Image)
        ChartFullStackedAreaSeriesGalleryItem4.Caption = ""
        ChartFullStackedAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image68"), System.Drawing.Image)
        ChartStepAreaSeriesGalleryItem4.Caption = ""
        ChartStepAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image69"), System.Drawing.Image)
        ChartSplineAreaSeriesGalleryItem4.Caption = ""
        ChartSplineAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image70"), System.Drawing.Image)
        ChartStackedSplineAreaSeriesGalleryItem4.Caption = ""
        ChartStackedSplineAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image71"), System.Drawing.Image)
        ChartFullStackedSplineAreaSeriesGalleryItem4.Caption = ""
        ChartFullStackedSplineAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image72"), System.Drawing.Image)
        ChartAreaSeriesGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartAreaSeriesGalleryItem4, ChartStackedAreaSeriesGalleryItem4, ChartFullStackedAreaSeriesGalleryItem4, ChartStepAreaSeriesGalleryItem4, ChartSplineAreaSeriesGalleryItem4, ChartStackedSplineAreaSeriesGalleryItem4, ChartFullStackedSplineAreaSeriesGalleryItem4})
        ChartSideBySideRangeBarSeriesGalleryItem4.Caption = ""
        ChartSideBySideRangeBarSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image73"), System.Drawing.Image)
        ChartRangeAreaSeriesGalleryItem4.Caption = ""
        ChartRangeAreaSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image74"), System.Drawing.Image)
        ChartRangeSeriesGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartSideBySideRangeBarSeriesGalleryItem4, ChartRangeAreaSeriesGalleryItem4})
        ChartWeightedSeriesGalleryItem4.Caption = ""
        ChartWeightedSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image75"), System.Drawing.Image)
        ChartBubbleSeriesGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartWeightedSeriesGalleryItem4})
        ChartHighLowCloseSeriesGalleryItem4.Caption = ""
        ChartHighLowCloseSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image76"), System.Drawing.Image)
        ChartCandleStickSeriesGalleryItem4.Caption = ""
        ChartCandleStickSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image77"), System.Drawing.Image)
        ChartStockSeriesGalleryItem4.Caption = ""
        ChartStockSeriesGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image78"), System.Drawing.Image)
        ChartFinancialSeriesGalleryGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartHighLowCloseSeriesGalleryItem4, ChartCandleStickSeriesGalleryItem4, ChartStockSeriesGalleryItem4})
        CType(Me.GalleryChartSeriesTypeItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartBarSeriesGalleryGroup4, ChartPointLineSeriesGalleryGroup4, ChartAreaSeriesGalleryGroup4, ChartRangeSeriesGalleryGroup4, ChartBubbleSeriesGalleryGroup4, ChartFinancialSeriesGalleryGroup4})
        CType(Me.GalleryChartSeriesTypeItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.InRibbonGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.GalleryChartSeriesTypeItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 8
        Me.GalleryChartSeriesTypeItem1.Id = 136
        Me.GalleryChartSeriesTypeItem1.Name = "GalleryChartSeriesTypeItem1"
        '
        'UseGlobalColorsBarItem1
        '
        Me.UseGlobalColorsBarItem1.Id = 137
        Me.UseGlobalColorsBarItem1.Name = "UseGlobalColorsBarItem1"
        '
        'UseLocalColorsBarItem1
        '
        Me.UseLocalColorsBarItem1.Id = 138
        Me.UseLocalColorsBarItem1.Name = "UseLocalColorsBarItem1"
        '
        'EditActualColorsBarItem1
        '
        Me.EditActualColorsBarItem1.Id = 139
        Me.EditActualColorsBarItem1.Name = "EditActualColorsBarItem1"
        '
        'ScatterChartRotateBarItem1
        '
        Me.ScatterChartRotateBarItem1.Id = 140
        Me.ScatterChartRotateBarItem1.Name = "ScatterChartRotateBarItem1"
        '
        'ScatterChartXAxisSettingsBarItem1
        '
        Me.ScatterChartXAxisSettingsBarItem1.Id = 141
        Me.ScatterChartXAxisSettingsBarItem1.Name = "ScatterChartXAxisSettingsBarItem1"
        '
        'ScatterChartYAxisSettingsBarItem1
        '
        Me.ScatterChartYAxisSettingsBarItem1.Id = 142
        Me.ScatterChartYAxisSettingsBarItem1.Name = "ScatterChartYAxisSettingsBarItem1"
        '
        'ScatterChartPointLabelOptionsBarItem1
        '
        Me.ScatterChartPointLabelOptionsBarItem1.Id = 143
        Me.ScatterChartPointLabelOptionsBarItem1.Name = "ScatterChartPointLabelOptionsBarItem1"
        '
        'ScatterChartShowLegendBarItem1
        '
        Me.ScatterChartShowLegendBarItem1.Id = 144
        Me.ScatterChartShowLegendBarItem1.Name = "ScatterChartShowLegendBarItem1"
        '
        'GalleryScatterChartLegendPositionItem1
        '
        CType(Me.GalleryScatterChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 3
        ChartLegendInsideTopLeftHorizontalGalleryItem4.Caption = ""
        ChartLegendInsideTopLeftHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image79"), System.Drawing.Image)
        ChartLegendInsideTopCenterHorizontalGalleryItem4.Caption = ""
        ChartLegendInsideTopCenterHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image80"), System.Drawing.Image)
        ChartLegendInsideTopRightHorizontalGalleryItem4.Caption = ""
        ChartLegendInsideTopRightHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image81"), System.Drawing.Image)
        ChartLegendInsideBottomLeftHorizontalGalleryItem4.Caption = ""
        ChartLegendInsideBottomLeftHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image82"), System.Drawing.Image)
        ChartLegendInsideBottomCenterHorizontalGalleryItem4.Caption = ""
        ChartLegendInsideBottomCenterHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image83"), System.Drawing.Image)
        ChartLegendInsideBottomRightHorizontalGalleryItem4.Caption = ""
        ChartLegendInsideBottomRightHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image84"), System.Drawing.Image)
        ChartInsideHorizontalLegendGalleryGroup19.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendInsideTopLeftHorizontalGalleryItem4, ChartLegendInsideTopCenterHorizontalGalleryItem4, ChartLegendInsideTopRightHorizontalGalleryItem4, ChartLegendInsideBottomLeftHorizontalGalleryItem4, ChartLegendInsideBottomCenterHorizontalGalleryItem4, ChartLegendInsideBottomRightHorizontalGalleryItem4})
        ChartLegendInsideTopLeftVerticalGalleryItem4.Caption = ""
        ChartLegendInsideTopLeftVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image85"), System.Drawing.Image)
        ChartLegendInsideTopCenterVerticalGalleryItem4.Caption = ""
        ChartLegendInsideTopCenterVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image86"), System.Drawing.Image)
        ChartLegendInsideTopRightVerticalGalleryItem4.Caption = ""
        ChartLegendInsideTopRightVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image87"), System.Drawing.Image)
        ChartLegendInsideBottomLeftVerticalGalleryItem4.Caption = ""
        ChartLegendInsideBottomLeftVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image88"), System.Drawing.Image)
        ChartLegendInsideBottomCenterVerticalGalleryItem4.Caption = ""
        ChartLegendInsideBottomCenterVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image89"), System.Drawing.Image)
        ChartLegendInsideBottomRightVerticalGalleryItem4.Caption = ""
        ChartLegendInsideBottomRightVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image90"), System.Drawing.Image)
        ChartInsideVerticalLegendGalleryGroup5.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendInsideTopLeftVerticalGalleryItem4, ChartLegendInsideTopCenterVerticalGalleryItem4, ChartLegendInsideTopRightVerticalGalleryItem4, ChartLegendInsideBottomLeftVerticalGalleryItem4, ChartLegendInsideBottomCenterVerticalGalleryItem4, ChartLegendInsideBottomRightVerticalGalleryItem4})
        ChartLegendOutsideTopLeftHorizontalGalleryItem4.Caption = ""
        ChartLegendOutsideTopLeftHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image91"), System.Drawing.Image)
        ChartLegendOutsideTopCenterHorizontalGalleryItem4.Caption = ""
        ChartLegendOutsideTopCenterHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image92"), System.Drawing.Image)
        ChartLegendOutsideTopRightHorizontalGalleryItem4.Caption = ""
        ChartLegendOutsideTopRightHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image93"), System.Drawing.Image)
        ChartLegendOutsideBottomLeftHorizontalGalleryItem4.Caption = ""
        ChartLegendOutsideBottomLeftHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image94"), System.Drawing.Image)
        ChartLegendOutsideBottomCenterHorizontalGalleryItem4.Caption = ""
        ChartLegendOutsideBottomCenterHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image95"), System.Drawing.Image)
        ChartLegendOutsideBottomRightHorizontalGalleryItem4.Caption = ""
        ChartLegendOutsideBottomRightHorizontalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image96"), System.Drawing.Image)
        ChartOutsideHorizontalLegendGalleryGroup5.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendOutsideTopLeftHorizontalGalleryItem4, ChartLegendOutsideTopCenterHorizontalGalleryItem4, ChartLegendOutsideTopRightHorizontalGalleryItem4, ChartLegendOutsideBottomLeftHorizontalGalleryItem4, ChartLegendOutsideBottomCenterHorizontalGalleryItem4, ChartLegendOutsideBottomRightHorizontalGalleryItem4})
        ChartLegendOutsideTopLeftVerticalGalleryItem4.Caption = ""
        ChartLegendOutsideTopLeftVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image97"), System.Drawing.Image)
        ChartLegendOutsideTopRightVerticalGalleryItem4.Caption = ""
        ChartLegendOutsideTopRightVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image98"), System.Drawing.Image)
        ChartLegendOutsideBottomLeftVerticalGalleryItem4.Caption = ""
        ChartLegendOutsideBottomLeftVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image99"), System.Drawing.Image)
        ChartLegendOutsideBottomRightVerticalGalleryItem4.Caption = ""
        ChartLegendOutsideBottomRightVerticalGalleryItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image100"), System.Drawing.Image)
        ChartOutsideVerticalLegendGalleryGroup5.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendOutsideTopLeftVerticalGalleryItem4, ChartLegendOutsideTopRightVerticalGalleryItem4, ChartLegendOutsideBottomLeftVerticalGalleryItem4, ChartLegendOutsideBottomRightVerticalGalleryItem4})
        CType(Me.GalleryScatterChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartInsideHorizontalLegendGalleryGroup19, ChartInsideVerticalLegendGalleryGroup5, ChartOutsideHorizontalLegendGalleryGroup5, ChartOutsideVerticalLegendGalleryGroup5})
        CType(Me.GalleryScatterChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.InRibbonGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.GalleryScatterChartLegendPositionItem1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 8
        Me.GalleryScatterChartLegendPositionItem1.Id = 145
        Me.GalleryScatterChartLegendPositionItem1.Name = "GalleryScatterChartLegendPositionItem1"
        '
        'PieTargetDimensionsArgumentsBarItem1
        '
        Me.PieTargetDimensionsArgumentsBarItem1.Id = 146
        Me.PieTargetDimensionsArgumentsBarItem1.Name = "PieTargetDimensionsArgumentsBarItem1"
        '
        'PieTargetDimensionsSeriesBarItem1
        '
        Me.PieTargetDimensionsSeriesBarItem1.Id = 147
        Me.PieTargetDimensionsSeriesBarItem1.Name = "PieTargetDimensionsSeriesBarItem1"
        '
        'PieTargetDimensionsPointsBarItem1
        '
        Me.PieTargetDimensionsPointsBarItem1.Id = 148
        Me.PieTargetDimensionsPointsBarItem1.Name = "PieTargetDimensionsPointsBarItem1"
        '
        'ContentAutoArrangeBarItem1
        '
        Me.ContentAutoArrangeBarItem1.Id = 149
        Me.ContentAutoArrangeBarItem1.Name = "ContentAutoArrangeBarItem1"
        '
        'ContentArrangeInColumnsBarItem1
        '
        Me.ContentArrangeInColumnsBarItem1.Id = 150
        Me.ContentArrangeInColumnsBarItem1.Name = "ContentArrangeInColumnsBarItem1"
        '
        'ContentArrangeInRowsBarItem1
        '
        Me.ContentArrangeInRowsBarItem1.Id = 151
        Me.ContentArrangeInRowsBarItem1.Name = "ContentArrangeInRowsBarItem1"
        '
        'ContentArrangementCountBarItem1
        '
        Me.ContentArrangementCountBarItem1.Edit = Me.RepositoryItemSpinEdit1
        Me.ContentArrangementCountBarItem1.Id = 152
        Me.ContentArrangementCountBarItem1.Name = "ContentArrangementCountBarItem1"
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.IsFloatValue = False
        Me.RepositoryItemSpinEdit1.Mask.EditMask = "N00"
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'PieLabelsDataLabelsBarItem1
        '
        Me.PieLabelsDataLabelsBarItem1.Id = 153
        Me.PieLabelsDataLabelsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelsNoneBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelArgumentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelsValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelsArgumentAndValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelsPercentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelsValueAndPercentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelsArgumentAndPercentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsDataLabelsArgumentValueAndPercentBarItem1)})
        Me.PieLabelsDataLabelsBarItem1.Name = "PieLabelsDataLabelsBarItem1"
        Me.PieLabelsDataLabelsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'PieLabelsDataLabelsNoneBarItem1
        '
        Me.PieLabelsDataLabelsNoneBarItem1.Id = 154
        Me.PieLabelsDataLabelsNoneBarItem1.Name = "PieLabelsDataLabelsNoneBarItem1"
        '
        'PieLabelsDataLabelArgumentBarItem1
        '
        Me.PieLabelsDataLabelArgumentBarItem1.Id = 155
        Me.PieLabelsDataLabelArgumentBarItem1.Name = "PieLabelsDataLabelArgumentBarItem1"
        '
        'PieLabelsDataLabelsValueBarItem1
        '
        Me.PieLabelsDataLabelsValueBarItem1.Id = 156
        Me.PieLabelsDataLabelsValueBarItem1.Name = "PieLabelsDataLabelsValueBarItem1"
        '
        'PieLabelsDataLabelsArgumentAndValueBarItem1
        '
        Me.PieLabelsDataLabelsArgumentAndValueBarItem1.Id = 157
        Me.PieLabelsDataLabelsArgumentAndValueBarItem1.Name = "PieLabelsDataLabelsArgumentAndValueBarItem1"
        '
        'PieLabelsDataLabelsPercentBarItem1
        '
        Me.PieLabelsDataLabelsPercentBarItem1.Id = 158
        Me.PieLabelsDataLabelsPercentBarItem1.Name = "PieLabelsDataLabelsPercentBarItem1"
        '
        'PieLabelsDataLabelsValueAndPercentBarItem1
        '
        Me.PieLabelsDataLabelsValueAndPercentBarItem1.Id = 159
        Me.PieLabelsDataLabelsValueAndPercentBarItem1.Name = "PieLabelsDataLabelsValueAndPercentBarItem1"
        '
        'PieLabelsDataLabelsArgumentAndPercentBarItem1
        '
        Me.PieLabelsDataLabelsArgumentAndPercentBarItem1.Id = 160
        Me.PieLabelsDataLabelsArgumentAndPercentBarItem1.Name = "PieLabelsDataLabelsArgumentAndPercentBarItem1"
        '
        'PieLabelsDataLabelsArgumentValueAndPercentBarItem1
        '
        Me.PieLabelsDataLabelsArgumentValueAndPercentBarItem1.Id = 161
        Me.PieLabelsDataLabelsArgumentValueAndPercentBarItem1.Name = "PieLabelsDataLabelsArgumentValueAndPercentBarItem1"
        '
        'PieLabelPositionBarItem1
        '
        Me.PieLabelPositionBarItem1.Id = 162
        Me.PieLabelPositionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelPositionOutsideBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelPositionInsideBarItem1)})
        Me.PieLabelPositionBarItem1.Name = "PieLabelPositionBarItem1"
        Me.PieLabelPositionBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'PieLabelPositionOutsideBarItem1
        '
        Me.PieLabelPositionOutsideBarItem1.Id = 163
        Me.PieLabelPositionOutsideBarItem1.Name = "PieLabelPositionOutsideBarItem1"
        '
        'PieLabelPositionInsideBarItem1
        '
        Me.PieLabelPositionInsideBarItem1.Id = 164
        Me.PieLabelPositionInsideBarItem1.Name = "PieLabelPositionInsideBarItem1"
        '
        'PieTooltipsBarItem1
        '
        Me.PieTooltipsBarItem1.Id = 165
        Me.PieTooltipsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsNoneBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsArgumentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsArgumentAndValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsPercentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsValueAndPercentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsArgumentAndPercentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PieLabelsTooltipsArgumentValueAndPercentBarItem1)})
        Me.PieTooltipsBarItem1.Name = "PieTooltipsBarItem1"
        Me.PieTooltipsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'PieLabelsTooltipsNoneBarItem1
        '
        Me.PieLabelsTooltipsNoneBarItem1.Id = 166
        Me.PieLabelsTooltipsNoneBarItem1.Name = "PieLabelsTooltipsNoneBarItem1"
        '
        'PieLabelsTooltipsArgumentBarItem1
        '
        Me.PieLabelsTooltipsArgumentBarItem1.Id = 167
        Me.PieLabelsTooltipsArgumentBarItem1.Name = "PieLabelsTooltipsArgumentBarItem1"
        '
        'PieLabelsTooltipsValueBarItem1
        '
        Me.PieLabelsTooltipsValueBarItem1.Id = 168
        Me.PieLabelsTooltipsValueBarItem1.Name = "PieLabelsTooltipsValueBarItem1"
        '
        'PieLabelsTooltipsArgumentAndValueBarItem1
        '
        Me.PieLabelsTooltipsArgumentAndValueBarItem1.Id = 169
        Me.PieLabelsTooltipsArgumentAndValueBarItem1.Name = "PieLabelsTooltipsArgumentAndValueBarItem1"
        '
        'PieLabelsTooltipsPercentBarItem1
        '
        Me.PieLabelsTooltipsPercentBarItem1.Id = 170
        Me.PieLabelsTooltipsPercentBarItem1.Name = "PieLabelsTooltipsPercentBarItem1"
        '
        'PieLabelsTooltipsValueAndPercentBarItem1
        '
        Me.PieLabelsTooltipsValueAndPercentBarItem1.Id = 171
        Me.PieLabelsTooltipsValueAndPercentBarItem1.Name = "PieLabelsTooltipsValueAndPercentBarItem1"
        '
        'PieLabelsTooltipsArgumentAndPercentBarItem1
        '
        Me.PieLabelsTooltipsArgumentAndPercentBarItem1.Id = 172
        Me.PieLabelsTooltipsArgumentAndPercentBarItem1.Name = "PieLabelsTooltipsArgumentAndPercentBarItem1"
        '
        'PieLabelsTooltipsArgumentValueAndPercentBarItem1
        '
        Me.PieLabelsTooltipsArgumentValueAndPercentBarItem1.Id = 173
        Me.PieLabelsTooltipsArgumentValueAndPercentBarItem1.Name = "PieLabelsTooltipsArgumentValueAndPercentBarItem1"
        '
        'PieStylePieBarItem1
        '
        Me.PieStylePieBarItem1.Id = 174
        Me.PieStylePieBarItem1.Name = "PieStylePieBarItem1"
        '
        'PieStyleDonutBarItem1
        '
        Me.PieStyleDonutBarItem1.Id = 175
    End Sub
End Class
End Namespace
