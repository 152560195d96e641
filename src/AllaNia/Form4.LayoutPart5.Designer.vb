Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'NOTA: L'istruzione che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Dim rangePointLineSeriesGalleryGroup1 As DevExpress.DashboardWin.Bars.RangePointLineSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.RangePointLineSeriesGalleryGroup()
        Dim rangeLineSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeLineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeLineSeriesGalleryItem()
        Dim rangeStackedLineSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeStackedLineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeStackedLineSeriesGalleryItem()
        Dim rangeFullStackedLineSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeFullStackedLineSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeFullStackedLineSeriesGalleryItem()
        Dim rangeAreaSeriesGalleryGroup1 As DevExpress.DashboardWin.Bars.RangeAreaSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.RangeAreaSeriesGalleryGroup()
        Dim rangeAreaSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeAreaSeriesGalleryItem()
        Dim rangeStackedAreaSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeStackedAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeStackedAreaSeriesGalleryItem()
        Dim rangeFullStackedAreaSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeFullStackedAreaSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeFullStackedAreaSeriesGalleryItem()
        Dim rangeBarSeriesGalleryGroup1 As DevExpress.DashboardWin.Bars.RangeBarSeriesGalleryGroup = New DevExpress.DashboardWin.Bars.RangeBarSeriesGalleryGroup()
        Dim rangeBarSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeBarSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeBarSeriesGalleryItem()
        Dim rangeStackedBarSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeStackedBarSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeStackedBarSeriesGalleryItem()
        Dim rangeFullStackedBarSeriesGalleryItem1 As DevExpress.DashboardWin.Bars.RangeFullStackedBarSeriesGalleryItem = New DevExpress.DashboardWin.Bars.RangeFullStackedBarSeriesGalleryItem()
        Dim mapVerticalLegendGalleryGroup1 As DevExpress.DashboardWin.Bars.MapVerticalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.MapVerticalLegendGalleryGroup()
        Dim mapLegendTopLeftVerticalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendTopLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendTopLeftVerticalGalleryItem()
        Dim mapLegendTopCenterVerticalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendTopCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendTopCenterVerticalGalleryItem()
        Dim mapLegendTopRightVerticalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendTopRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendTopRightVerticalGalleryItem()
        Dim mapLegendBottomLeftVerticalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendBottomLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendBottomLeftVerticalGalleryItem()
        Dim mapLegendBottomCenterVerticalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendBottomCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendBottomCenterVerticalGalleryItem()
        Dim mapLegendBottomRightVerticalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendBottomRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendBottomRightVerticalGalleryItem()
        Dim mapHorizontalLegendGalleryGroup1 As DevExpress.DashboardWin.Bars.MapHorizontalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.MapHorizontalLegendGalleryGroup()
        Dim mapLegendTopLeftHorizontalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendTopLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendTopLeftHorizontalGalleryItem()
        Dim mapLegendTopCenterHorizontalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendTopCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendTopCenterHorizontalGalleryItem()
        Dim mapLegendTopRightHorizontalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendTopRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendTopRightHorizontalGalleryItem()
        Dim mapLegendBottomLeftHorizontalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendBottomLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendBottomLeftHorizontalGalleryItem()
        Dim mapLegendBottomCenterHorizontalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendBottomCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendBottomCenterHorizontalGalleryItem()
        Dim mapLegendBottomRightHorizontalGalleryItem1 As DevExpress.DashboardWin.Bars.MapLegendBottomRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.MapLegendBottomRightHorizontalGalleryItem()
        Dim mapWeightedLegendGalleryGroup1 As DevExpress.DashboardWin.Bars.MapWeightedLegendGalleryGroup = New DevExpress.DashboardWin.Bars.MapWeightedLegendGalleryGroup()
        Dim mapWeightedLegendTopLeftGalleryItem1 As DevExpress.DashboardWin.Bars.MapWeightedLegendTopLeftGalleryItem = New DevExpress.DashboardWin.Bars.MapWeightedLegendTopLeftGalleryItem()
        Dim mapWeightedLegendTopCenterGalleryItem1 As DevExpress.DashboardWin.Bars.MapWeightedLegendTopCenterGalleryItem = New DevExpress.DashboardWin.Bars.MapWeightedLegendTopCenterGalleryItem()
        Dim mapWeightedLegendTopRightGalleryItem1 As DevExpress.DashboardWin.Bars.MapWeightedLegendTopRightGalleryItem = New DevExpress.DashboardWin.Bars.MapWeightedLegendTopRightGalleryItem()
        Dim mapWeightedLegendBottomLeftGalleryItem1 As DevExpress.DashboardWin.Bars.MapWeightedLegendBottomLeftGalleryItem = New DevExpress.DashboardWin.Bars.MapWeightedLegendBottomLeftGalleryItem()
        Dim mapWeightedLegendBottomCenterGalleryItem1 As DevExpress.DashboardWin.Bars.MapWeightedLegendBottomCenterGalleryItem = New DevExpress.DashboardWin.Bars.MapWeightedLegendBottomCenterGalleryItem()
        Dim mapWeightedLegendBottomRightGalleryItem1 As DevExpress.DashboardWin.Bars.MapWeightedLegendBottomRightGalleryItem = New DevExpress.DashboardWin.Bars.MapWeightedLegendBottomRightGalleryItem()
        '
        'PieStyleDonutBarItem1
        '
        Me.PieStyleDonutBarItem1.Name = "PieStyleDonutBarItem1"
        '
        'PieShowCaptionsBarItem1
        '
        Me.PieShowCaptionsBarItem1.Id = 176
        Me.PieShowCaptionsBarItem1.Name = "PieShowCaptionsBarItem1"
        '
        'GaugeStyleFullCircularBarItem1
        '
        Me.GaugeStyleFullCircularBarItem1.Id = 177
        Me.GaugeStyleFullCircularBarItem1.Name = "GaugeStyleFullCircularBarItem1"
        '
        'GaugeStyleHalfCircularBarItem1
        '
        Me.GaugeStyleHalfCircularBarItem1.Id = 178
        Me.GaugeStyleHalfCircularBarItem1.Name = "GaugeStyleHalfCircularBarItem1"
        '
        'GaugeStyleLeftQuarterCircularBarItem1
        '
        Me.GaugeStyleLeftQuarterCircularBarItem1.Id = 179
        Me.GaugeStyleLeftQuarterCircularBarItem1.Name = "GaugeStyleLeftQuarterCircularBarItem1"
        '
        'GaugeStyleRightQuarterCircularBarItem1
        '
        Me.GaugeStyleRightQuarterCircularBarItem1.Id = 180
        Me.GaugeStyleRightQuarterCircularBarItem1.Name = "GaugeStyleRightQuarterCircularBarItem1"
        '
        'GaugeStyleThreeForthCircularBarItem1
        '
        Me.GaugeStyleThreeForthCircularBarItem1.Id = 181
        Me.GaugeStyleThreeForthCircularBarItem1.Name = "GaugeStyleThreeForthCircularBarItem1"
        '
        'GaugeStyleLinearHorizontalBarItem1
        '
        Me.GaugeStyleLinearHorizontalBarItem1.Id = 182
        Me.GaugeStyleLinearHorizontalBarItem1.Name = "GaugeStyleLinearHorizontalBarItem1"
        '
        'GaugeStyleLinearVerticalBarItem1
        '
        Me.GaugeStyleLinearVerticalBarItem1.Id = 183
        Me.GaugeStyleLinearVerticalBarItem1.Name = "GaugeStyleLinearVerticalBarItem1"
        '
        'GaugeShowCaptionsBarItem1
        '
        Me.GaugeShowCaptionsBarItem1.Id = 184
        Me.GaugeShowCaptionsBarItem1.Name = "GaugeShowCaptionsBarItem1"
        '
        'GalleryRangeFilterSeriesTypeItem1
        '
        Me.GalleryRangeFilterSeriesTypeItem1.Gallery.ColumnCount = 3
        rangeLineSeriesGalleryItem1.Caption = ""
        rangeLineSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image101"), System.Drawing.Image)
        rangeStackedLineSeriesGalleryItem1.Caption = ""
        rangeStackedLineSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image102"), System.Drawing.Image)
        rangeFullStackedLineSeriesGalleryItem1.Caption = ""
        rangeFullStackedLineSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image103"), System.Drawing.Image)
        rangePointLineSeriesGalleryGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {rangeLineSeriesGalleryItem1, rangeStackedLineSeriesGalleryItem1, rangeFullStackedLineSeriesGalleryItem1})
        rangeAreaSeriesGalleryItem1.Caption = ""
        rangeAreaSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image104"), System.Drawing.Image)
        rangeStackedAreaSeriesGalleryItem1.Caption = ""
        rangeStackedAreaSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image105"), System.Drawing.Image)
        rangeFullStackedAreaSeriesGalleryItem1.Caption = ""
        rangeFullStackedAreaSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image106"), System.Drawing.Image)
        rangeAreaSeriesGalleryGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {rangeAreaSeriesGalleryItem1, rangeStackedAreaSeriesGalleryItem1, rangeFullStackedAreaSeriesGalleryItem1})
        rangeBarSeriesGalleryItem1.Caption = ""
        rangeBarSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image107"), System.Drawing.Image)
        rangeStackedBarSeriesGalleryItem1.Caption = ""
        rangeStackedBarSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image108"), System.Drawing.Image)
        rangeFullStackedBarSeriesGalleryItem1.Caption = ""
        rangeFullStackedBarSeriesGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image109"), System.Drawing.Image)
        rangeBarSeriesGalleryGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {rangeBarSeriesGalleryItem1, rangeStackedBarSeriesGalleryItem1, rangeFullStackedBarSeriesGalleryItem1})
        Me.GalleryRangeFilterSeriesTypeItem1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {rangePointLineSeriesGalleryGroup1, rangeAreaSeriesGalleryGroup1, rangeBarSeriesGalleryGroup1})
        Me.GalleryRangeFilterSeriesTypeItem1.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.GalleryRangeFilterSeriesTypeItem1.Id = 185
        Me.GalleryRangeFilterSeriesTypeItem1.Name = "GalleryRangeFilterSeriesTypeItem1"
        '
        'RangeFilterEditDateTimePeriodsBarItem1
        '
        Me.RangeFilterEditDateTimePeriodsBarItem1.Id = 186
        Me.RangeFilterEditDateTimePeriodsBarItem1.Name = "RangeFilterEditDateTimePeriodsBarItem1"
        '
        'MapLoadBarItem1
        '
        Me.MapLoadBarItem1.Id = 187
        Me.MapLoadBarItem1.Name = "MapLoadBarItem1"
        '
        'MapImportBarItem1
        '
        Me.MapImportBarItem1.Id = 188
        Me.MapImportBarItem1.Name = "MapImportBarItem1"
        '
        'MapDefaultShapefileBarItem1
        '
        Me.MapDefaultShapefileBarItem1.Id = 189
        Me.MapDefaultShapefileBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.MapWorldCountriesBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapEuropeBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapAsiaBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapNorthAmericaBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapSouthAmericaBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapAfricaBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapUSABarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapCanadaBarItem1)})
        Me.MapDefaultShapefileBarItem1.Name = "MapDefaultShapefileBarItem1"
        Me.MapDefaultShapefileBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'MapWorldCountriesBarItem1
        '
        Me.MapWorldCountriesBarItem1.Id = 190
        Me.MapWorldCountriesBarItem1.Name = "MapWorldCountriesBarItem1"
        '
        'MapEuropeBarItem1
        '
        Me.MapEuropeBarItem1.Id = 191
        Me.MapEuropeBarItem1.Name = "MapEuropeBarItem1"
        '
        'MapAsiaBarItem1
        '
        Me.MapAsiaBarItem1.Id = 192
        Me.MapAsiaBarItem1.Name = "MapAsiaBarItem1"
        '
        'MapNorthAmericaBarItem1
        '
        Me.MapNorthAmericaBarItem1.Id = 193
        Me.MapNorthAmericaBarItem1.Name = "MapNorthAmericaBarItem1"
        '
        'MapSouthAmericaBarItem1
        '
        Me.MapSouthAmericaBarItem1.Id = 194
        Me.MapSouthAmericaBarItem1.Name = "MapSouthAmericaBarItem1"
        '
        'MapAfricaBarItem1
        '
        Me.MapAfricaBarItem1.Id = 195
        Me.MapAfricaBarItem1.Name = "MapAfricaBarItem1"
        '
        'MapUSABarItem1
        '
        Me.MapUSABarItem1.Id = 196
        Me.MapUSABarItem1.Name = "MapUSABarItem1"
        '
        'MapCanadaBarItem1
        '
        Me.MapCanadaBarItem1.Id = 197
        Me.MapCanadaBarItem1.Name = "MapCanadaBarItem1"
        '
        'MapLockNavigationBarItem1
        '
        Me.MapLockNavigationBarItem1.Id = 198
        Me.MapLockNavigationBarItem1.Name = "MapLockNavigationBarItem1"
        '
        'MapFullExtentBarItem1
        '
        Me.MapFullExtentBarItem1.Id = 199
        Me.MapFullExtentBarItem1.Name = "MapFullExtentBarItem1"
        '
        'ChoroplethMapShapeLabelsAttributeBarItem1
        '
        Me.ChoroplethMapShapeLabelsAttributeBarItem1.Id = 200
        Me.ChoroplethMapShapeLabelsAttributeBarItem1.Name = "ChoroplethMapShapeLabelsAttributeBarItem1"
        '
        'MapShowLegendBarItem1
        '
        Me.MapShowLegendBarItem1.Id = 201
        Me.MapShowLegendBarItem1.Name = "MapShowLegendBarItem1"
        '
        'GalleryMapLegendPositionItem1
        '
        Me.GalleryMapLegendPositionItem1.Gallery.ColumnCount = 3
        mapLegendTopLeftVerticalGalleryItem1.Caption = ""
        mapLegendTopLeftVerticalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image110"), System.Drawing.Image)
        mapLegendTopCenterVerticalGalleryItem1.Caption = ""
        mapLegendTopCenterVerticalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image111"), System.Drawing.Image)
        mapLegendTopRightVerticalGalleryItem1.Caption = ""
        mapLegendTopRightVerticalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image112"), System.Drawing.Image)
        mapLegendBottomLeftVerticalGalleryItem1.Caption = ""
        mapLegendBottomLeftVerticalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image113"), System.Drawing.Image)
        mapLegendBottomCenterVerticalGalleryItem1.Caption = ""
        mapLegendBottomCenterVerticalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image114"), System.Drawing.Image)
        mapLegendBottomRightVerticalGalleryItem1.Caption = ""
        mapLegendBottomRightVerticalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image115"), System.Drawing.Image)
        mapVerticalLegendGalleryGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {mapLegendTopLeftVerticalGalleryItem1, mapLegendTopCenterVerticalGalleryItem1, mapLegendTopRightVerticalGalleryItem1, mapLegendBottomLeftVerticalGalleryItem1, mapLegendBottomCenterVerticalGalleryItem1, mapLegendBottomRightVerticalGalleryItem1})
        mapLegendTopLeftHorizontalGalleryItem1.Caption = ""
        mapLegendTopLeftHorizontalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image116"), System.Drawing.Image)
        mapLegendTopCenterHorizontalGalleryItem1.Caption = ""
        mapLegendTopCenterHorizontalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image117"), System.Drawing.Image)
        mapLegendTopRightHorizontalGalleryItem1.Caption = ""
        mapLegendTopRightHorizontalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image118"), System.Drawing.Image)
        mapLegendBottomLeftHorizontalGalleryItem1.Caption = ""
        mapLegendBottomLeftHorizontalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image119"), System.Drawing.Image)
        mapLegendBottomCenterHorizontalGalleryItem1.Caption = ""
        mapLegendBottomCenterHorizontalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image120"), System.Drawing.Image)
        mapLegendBottomRightHorizontalGalleryItem1.Caption = ""
        mapLegendBottomRightHorizontalGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image121"), System.Drawing.Image)
        mapHorizontalLegendGalleryGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {mapLegendTopLeftHorizontalGalleryItem1, mapLegendTopCenterHorizontalGalleryItem1, mapLegendTopRightHorizontalGalleryItem1, mapLegendBottomLeftHorizontalGalleryItem1, mapLegendBottomCenterHorizontalGalleryItem1, mapLegendBottomRightHorizontalGalleryItem1})
        Me.GalleryMapLegendPositionItem1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {mapVerticalLegendGalleryGroup1, mapHorizontalLegendGalleryGroup1})
        Me.GalleryMapLegendPositionItem1.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.GalleryMapLegendPositionItem1.Gallery.RowCount = 4
        Me.GalleryMapLegendPositionItem1.Id = 202
        Me.GalleryMapLegendPositionItem1.Name = "GalleryMapLegendPositionItem1"
        '
        'GeoPointMapClusterizationBarItem1
        '
        Me.GeoPointMapClusterizationBarItem1.Id = 203
        Me.GeoPointMapClusterizationBarItem1.Name = "GeoPointMapClusterizationBarItem1"
        '
        'MapShapeTitleAttributeBarItem1
        '
        Me.MapShapeTitleAttributeBarItem1.Id = 204
        Me.MapShapeTitleAttributeBarItem1.Name = "MapShapeTitleAttributeBarItem1"
        '
        'ChangeWeightedLegendTypeBarItem1
        '
        Me.ChangeWeightedLegendTypeBarItem1.Id = 205
        Me.ChangeWeightedLegendTypeBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.WeightedLegendNoneBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.WeightedLegendLinearBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.WeightedLegendNestedBarItem1)})
        Me.ChangeWeightedLegendTypeBarItem1.Name = "ChangeWeightedLegendTypeBarItem1"
        Me.ChangeWeightedLegendTypeBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'WeightedLegendNoneBarItem1
        '
        Me.WeightedLegendNoneBarItem1.Id = 206
        Me.WeightedLegendNoneBarItem1.Name = "WeightedLegendNoneBarItem1"
        '
        'WeightedLegendLinearBarItem1
        '
        Me.WeightedLegendLinearBarItem1.Id = 207
        Me.WeightedLegendLinearBarItem1.Name = "WeightedLegendLinearBarItem1"
        '
        'WeightedLegendNestedBarItem1
        '
        Me.WeightedLegendNestedBarItem1.Id = 208
        Me.WeightedLegendNestedBarItem1.Name = "WeightedLegendNestedBarItem1"
        '
        'GalleryWeightedLegendPositionItem1
        '
        Me.GalleryWeightedLegendPositionItem1.Gallery.ColumnCount = 3
        mapWeightedLegendTopLeftGalleryItem1.Caption = ""
        mapWeightedLegendTopLeftGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image122"), System.Drawing.Image)
        mapWeightedLegendTopCenterGalleryItem1.Caption = ""
        mapWeightedLegendTopCenterGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image123"), System.Drawing.Image)
        mapWeightedLegendTopRightGalleryItem1.Caption = ""
        mapWeightedLegendTopRightGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image124"), System.Drawing.Image)
        mapWeightedLegendBottomLeftGalleryItem1.Caption = ""
        mapWeightedLegendBottomLeftGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image125"), System.Drawing.Image)
        mapWeightedLegendBottomCenterGalleryItem1.Caption = ""
        mapWeightedLegendBottomCenterGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image126"), System.Drawing.Image)
        mapWeightedLegendBottomRightGalleryItem1.Caption = ""
        mapWeightedLegendBottomRightGalleryItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image127"), System.Drawing.Image)
        mapWeightedLegendGalleryGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {mapWeightedLegendTopLeftGalleryItem1, mapWeightedLegendTopCenterGalleryItem1, mapWeightedLegendTopRightGalleryItem1, mapWeightedLegendBottomLeftGalleryItem1, mapWeightedLegendBottomCenterGalleryItem1, mapWeightedLegendBottomRightGalleryItem1})
        Me.GalleryWeightedLegendPositionItem1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {mapWeightedLegendGalleryGroup1})
        Me.GalleryWeightedLegendPositionItem1.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.GalleryWeightedLegendPositionItem1.Gallery.RowCount = 2
        Me.GalleryWeightedLegendPositionItem1.Id = 209
        Me.GalleryWeightedLegendPositionItem1.Name = "GalleryWeightedLegendPositionItem1"
        '
        'PieMapIsWeightedBarItem1
        '
        Me.PieMapIsWeightedBarItem1.Id = 210
        Me.PieMapIsWeightedBarItem1.Name = "PieMapIsWeightedBarItem1"
        '
        'ComboBoxStandardTypeBarItem1
        '
        Me.ComboBoxStandardTypeBarItem1.Id = 211
        Me.ComboBoxStandardTypeBarItem1.Name = "ComboBoxStandardTypeBarItem1"
        '
        'ComboBoxCheckedTypeBarItem1
        '
        Me.ComboBoxCheckedTypeBarItem1.Id = 212
        Me.ComboBoxCheckedTypeBarItem1.Name = "ComboBoxCheckedTypeBarItem1"
        '
        'ListBoxCheckedTypeBarItem1
        '
        Me.ListBoxCheckedTypeBarItem1.Id = 213
        Me.ListBoxCheckedTypeBarItem1.Name = "ListBoxCheckedTypeBarItem1"
        '
        'ListBoxRadioTypeBarItem1
        '
        Me.ListBoxRadioTypeBarItem1.Id = 214
        Me.ListBoxRadioTypeBarItem1.Name = "ListBoxRadioTypeBarItem1"
        '
        'FilterElementShowAllValueBarItem1
        '
        Me.FilterElementShowAllValueBarItem1.Id = 215
        Me.FilterElementShowAllValueBarItem1.Name = "FilterElementShowAllValueBarItem1"
        '
        'FilterElementEnableSearchBarItem1
        '
        Me.FilterElementEnableSearchBarItem1.Id = 216
        Me.FilterElementEnableSearchBarItem1.Name = "FilterElementEnableSearchBarItem1"
        '
        'TreeViewAutoExpandBarItem1
        '
        Me.TreeViewAutoExpandBarItem1.Id = 217
        Me.TreeViewAutoExpandBarItem1.Name = "TreeViewAutoExpandBarItem1"
        '
        'ImageSizeModeClipBarItem1
        '
        Me.ImageSizeModeClipBarItem1.Id = 218
        Me.ImageSizeModeClipBarItem1.Name = "ImageSizeModeClipBarItem1"
        '
        'ImageSizeModeStretchBarItem1
        '
        Me.ImageSizeModeStretchBarItem1.Id = 219
        Me.ImageSizeModeStretchBarItem1.Name = "ImageSizeModeStretchBarItem1"
        '
        'ImageSizeModeSqueezeBarItem1
        '
        Me.ImageSizeModeSqueezeBarItem1.Id = 220
        Me.ImageSizeModeSqueezeBarItem1.Name = "ImageSizeModeSqueezeBarItem1"
        '
        'ImageSizeModeZoomBarItem1
        '
        Me.ImageSizeModeZoomBarItem1.Id = 221
        Me.ImageSizeModeZoomBarItem1.Name = "ImageSizeModeZoomBarItem1"
        '
        'ImageAlignmentTopLeftBarItem1
        '
        Me.ImageAlignmentTopLeftBarItem1.Id = 222
        Me.ImageAlignmentTopLeftBarItem1.Name = "ImageAlignmentTopLeftBarItem1"
        Me.ImageAlignmentTopLeftBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentCenterLeftBarItem1
        '
        Me.ImageAlignmentCenterLeftBarItem1.Id = 223
        Me.ImageAlignmentCenterLeftBarItem1.Name = "ImageAlignmentCenterLeftBarItem1"
        Me.ImageAlignmentCenterLeftBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentBottomLeftBarItem1
        '
        Me.ImageAlignmentBottomLeftBarItem1.Id = 224
        Me.ImageAlignmentBottomLeftBarItem1.Name = "ImageAlignmentBottomLeftBarItem1"
        Me.ImageAlignmentBottomLeftBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentTopCenterBarItem1
        '
        Me.ImageAlignmentTopCenterBarItem1.Id = 225
        Me.ImageAlignmentTopCenterBarItem1.Name = "ImageAlignmentTopCenterBarItem1"
        Me.ImageAlignmentTopCenterBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentCenterCenterBarItem1
        '
        Me.ImageAlignmentCenterCenterBarItem1.Id = 226
        Me.ImageAlignmentCenterCenterBarItem1.Name = "ImageAlignmentCenterCenterBarItem1"
        Me.ImageAlignmentCenterCenterBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentBottomCenterBarItem1
        '
        Me.ImageAlignmentBottomCenterBarItem1.Id = 227
        Me.ImageAlignmentBottomCenterBarItem1.Name = "ImageAlignmentBottomCenterBarItem1"
        Me.ImageAlignmentBottomCenterBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentTopRightBarItem1
        '
        Me.ImageAlignmentTopRightBarItem1.Id = 228
        Me.ImageAlignmentTopRightBarItem1.Name = "ImageAlignmentTopRightBarItem1"
        Me.ImageAlignmentTopRightBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentCenterRightBarItem1
        '
        Me.ImageAlignmentCenterRightBarItem1.Id = 229
        Me.ImageAlignmentCenterRightBarItem1.Name = "ImageAlignmentCenterRightBarItem1"
        Me.ImageAlignmentCenterRightBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'ImageAlignmentBottomRightBarItem1
        '
        Me.ImageAlignmentBottomRightBarItem1.Id = 230
        Me.ImageAlignmentBottomRightBarItem1.Name = "ImageAlignmentBottomRightBarItem1"
        Me.ImageAlignmentBottomRightBarItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText
        '
        'TextBoxEditTextBarItem1
        '
        Me.TextBoxEditTextBarItem1.Id = 231
        Me.TextBoxEditTextBarItem1.Name = "TextBoxEditTextBarItem1"
        '
        'TextBoxInsertFieldBarItem1
        '
        Me.TextBoxInsertFieldBarItem1.Id = 232
        Me.TextBoxInsertFieldBarItem1.Name = "TextBoxInsertFieldBarItem1"
        '
        'TreemapSliceAndDiceLayoutAlgorithmBarItem1
        '
        Me.TreemapSliceAndDiceLayoutAlgorithmBarItem1.Id = 233
        Me.TreemapSliceAndDiceLayoutAlgorithmBarItem1.Name = "TreemapSliceAndDiceLayoutAlgorithmBarItem1"
        '
        'TreemapSquarifiedLayoutAlgorithmBarItem1
        '
        Me.TreemapSquarifiedLayoutAlgorithmBarItem1.Id = 234
        Me.TreemapSquarifiedLayoutAlgorithmBarItem1.Name = "TreemapSquarifiedLayoutAlgorithmBarItem1"
        '
        'TreemapStripedLayoutAlgorithmBarItem1
        '
        Me.TreemapStripedLayoutAlgorithmBarItem1.Id = 235
        Me.TreemapStripedLayoutAlgorithmBarItem1.Name = "TreemapStripedLayoutAlgorithmBarItem1"
        '
        'TreemapLayoutDirectionBarItem1
        '
        Me.TreemapLayoutDirectionBarItem1.Id = 236
        Me.TreemapLayoutDirectionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapBottomLeftToTopRightLayoutDirectionBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapBottomRightToTopLeftLayoutDirectionBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTopLeftToBottomRightLayoutDirectionBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTopRightToBottomLeftLayoutDirectionBarItem1)})
        Me.TreemapLayoutDirectionBarItem1.Name = "TreemapLayoutDirectionBarItem1"
        Me.TreemapLayoutDirectionBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'TreemapBottomLeftToTopRightLayoutDirectionBarItem1
        '
        Me.TreemapBottomLeftToTopRightLayoutDirectionBarItem1.Id = 237
        Me.TreemapBottomLeftToTopRightLayoutDirectionBarItem1.Name = "TreemapBottomLeftToTopRightLayoutDirectionBarItem1"
        '
        'TreemapBottomRightToTopLeftLayoutDirectionBarItem1
        '
        Me.TreemapBottomRightToTopLeftLayoutDirectionBarItem1.Id = 238
        Me.TreemapBottomRightToTopLeftLayoutDirectionBarItem1.Name = "TreemapBottomRightToTopLeftLayoutDirectionBarItem1"
        '
        'TreemapTopLeftToBottomRightLayoutDirectionBarItem1
        '
        Me.TreemapTopLeftToBottomRightLayoutDirectionBarItem1.Id = 239
        Me.TreemapTopLeftToBottomRightLayoutDirectionBarItem1.Name = "TreemapTopLeftToBottomRightLayoutDirectionBarItem1"
        '
        'TreemapTopRightToBottomLeftLayoutDirectionBarItem1
        '
        Me.TreemapTopRightToBottomLeftLayoutDirectionBarItem1.Id = 240
        Me.TreemapTopRightToBottomLeftLayoutDirectionBarItem1.Name = "TreemapTopRightToBottomLeftLayoutDirectionBarItem1"
        '
        'TreemapTileLabelsBarItem1
        '
        Me.TreemapTileLabelsBarItem1.Id = 241
        Me.TreemapTileLabelsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileLabelsNoneBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileLabelsArgumentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileLabelsValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileLabelsArgumentAndValueBarItem1)})
        Me.TreemapTileLabelsBarItem1.Name = "TreemapTileLabelsBarItem1"
        Me.TreemapTileLabelsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'TreemapTileLabelsNoneBarItem1
        '
        Me.TreemapTileLabelsNoneBarItem1.Id = 242
        Me.TreemapTileLabelsNoneBarItem1.Name = "TreemapTileLabelsNoneBarItem1"
        '
        'TreemapTileLabelsArgumentBarItem1
        '
        Me.TreemapTileLabelsArgumentBarItem1.Id = 243
        Me.TreemapTileLabelsArgumentBarItem1.Name = "TreemapTileLabelsArgumentBarItem1"
        '
        'TreemapTileLabelsValueBarItem1
        '
        Me.TreemapTileLabelsValueBarItem1.Id = 244
        Me.TreemapTileLabelsValueBarItem1.Name = "TreemapTileLabelsValueBarItem1"
        '
        'TreemapTileLabelsArgumentAndValueBarItem1
        '
        Me.TreemapTileLabelsArgumentAndValueBarItem1.Id = 245
        Me.TreemapTileLabelsArgumentAndValueBarItem1.Name = "TreemapTileLabelsArgumentAndValueBarItem1"
        '
        'TreemapTileTooltipsBarItem1
        '
        Me.TreemapTileTooltipsBarItem1.Id = 246
        Me.TreemapTileTooltipsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileTooltipsNoneBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileTooltipsArgumentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileTooltipsValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapTileTooltipsArgumentAndValueBarItem1)})
        Me.TreemapTileTooltipsBarItem1.Name = "TreemapTileTooltipsBarItem1"
        Me.TreemapTileTooltipsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'TreemapTileTooltipsNoneBarItem1
        '
        Me.TreemapTileTooltipsNoneBarItem1.Id = 247
        Me.TreemapTileTooltipsNoneBarItem1.Name = "TreemapTileTooltipsNoneBarItem1"
        '
        'TreemapTileTooltipsArgumentBarItem1
        '
        Me.TreemapTileTooltipsArgumentBarItem1.Id = 248
        Me.TreemapTileTooltipsArgumentBarItem1.Name = "TreemapTileTooltipsArgumentBarItem1"
        '
        'TreemapTileTooltipsValueBarItem1
        '
        Me.TreemapTileTooltipsValueBarItem1.Id = 249
        Me.TreemapTileTooltipsValueBarItem1.Name = "TreemapTileTooltipsValueBarItem1"
        '
        'TreemapTileTooltipsArgumentAndValueBarItem1
        '
        Me.TreemapTileTooltipsArgumentAndValueBarItem1.Id = 250
        Me.TreemapTileTooltipsArgumentAndValueBarItem1.Name = "TreemapTileTooltipsArgumentAndValueBarItem1"
        '
        'TreemapGroupLabelsBarItem1
        '
        Me.TreemapGroupLabelsBarItem1.Id = 251
        Me.TreemapGroupLabelsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupLabelsNoneBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupLabelsArgumentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupLabelsValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupLabelsArgumentAndValueBarItem1)})
        Me.TreemapGroupLabelsBarItem1.Name = "TreemapGroupLabelsBarItem1"
        Me.TreemapGroupLabelsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'TreemapGroupLabelsNoneBarItem1
        '
        Me.TreemapGroupLabelsNoneBarItem1.Id = 252
        Me.TreemapGroupLabelsNoneBarItem1.Name = "TreemapGroupLabelsNoneBarItem1"
        '
        'TreemapGroupLabelsArgumentBarItem1
        '
        Me.TreemapGroupLabelsArgumentBarItem1.Id = 253
        Me.TreemapGroupLabelsArgumentBarItem1.Name = "TreemapGroupLabelsArgumentBarItem1"
        '
        'TreemapGroupLabelsValueBarItem1
        '
        Me.TreemapGroupLabelsValueBarItem1.Id = 254
        Me.TreemapGroupLabelsValueBarItem1.Name = "TreemapGroupLabelsValueBarItem1"
        '
        'TreemapGroupLabelsArgumentAndValueBarItem1
        '
        Me.TreemapGroupLabelsArgumentAndValueBarItem1.Id = 255
        Me.TreemapGroupLabelsArgumentAndValueBarItem1.Name = "TreemapGroupLabelsArgumentAndValueBarItem1"
        '
        'TreemapGroupTooltipsBarItem1
        '
        Me.TreemapGroupTooltipsBarItem1.Id = 256
        Me.TreemapGroupTooltipsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupTooltipsNoneBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupTooltipsArgumentBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupTooltipsValueBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TreemapGroupTooltipsArgumentAndValueBarItem1)})
        Me.TreemapGroupTooltipsBarItem1.Name = "TreemapGroupTooltipsBarItem1"
        Me.TreemapGroupTooltipsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'TreemapGroupTooltipsNoneBarItem1
        '
        Me.TreemapGroupTooltipsNoneBarItem1.Id = 257
        Me.TreemapGroupTooltipsNoneBarItem1.Name = "TreemapGroupTooltipsNoneBarItem1"
        '
        'TreemapGroupTooltipsArgumentBarItem1
        '
        Me.TreemapGroupTooltipsArgumentBarItem1.Id = 258
        Me.TreemapGroupTooltipsArgumentBarItem1.Name = "TreemapGroupTooltipsArgumentBarItem1"
        '
        'TreemapGroupTooltipsValueBarItem1
        '
        Me.TreemapGroupTooltipsValueBarItem1.Id = 259
        Me.TreemapGroupTooltipsValueBarItem1.Name = "TreemapGroupTooltipsValueBarItem1"
        '
        'TreemapGroupTooltipsArgumentAndValueBarItem1
        '
        Me.TreemapGroupTooltipsArgumentAndValueBarItem1.Id = 260
        Me.TreemapGroupTooltipsArgumentAndValueBarItem1.Name = "TreemapGroupTooltipsArgumentAndValueBarItem1"
        '
        'ImageLoadBarItem1
        '
        Me.ImageLoadBarItem1.Id = 261
        Me.ImageLoadBarItem1.Name = "ImageLoadBarItem1"
        '
        'ImageImportBarItem1
        '
        Me.ImageImportBarItem1.Id = 262
        Me.ImageImportBarItem1.Name = "ImageImportBarItem1"
        '
        'GroupMasterFilterBarItem1
        '
        Me.GroupMasterFilterBarItem1.Id = 263
        Me.GroupMasterFilterBarItem1.Name = "GroupMasterFilterBarItem1"
        '
        'GroupIgnoreMasterFilterBarItem1
        '
        Me.GroupIgnoreMasterFilterBarItem1.Id = 264
        Me.GroupIgnoreMasterFilterBarItem1.Name = "GroupIgnoreMasterFilterBarItem1"
        '
        'UndoItem1
        '
        Me.UndoItem1.Enabled = False
        Me.UndoItem1.Id = 272
        Me.UndoItem1.Name = "UndoItem1"
        '
        'RedoItem1
        '
        Me.RedoItem1.Enabled = False
        Me.RedoItem1.Id = 273
        Me.RedoItem1.Name = "RedoItem1"
        '
        'FileOpenItem1
        '
        Me.FileOpenItem1.Enabled = False
        Me.FileOpenItem1.Id = 274
        Me.FileOpenItem1.Name = "FileOpenItem1"
        '
        'PasteItem1
        '
        Me.PasteItem1.Enabled = False
        Me.PasteItem1.Id = 275
        Me.PasteItem1.Name = "PasteItem1"
        '
        'CutItem1
        '
        Me.CutItem1.Enabled = False
        Me.CutItem1.Id = 276
        Me.CutItem1.Name = "CutItem1"
        '
        'CopyItem1
        '
        Me.CopyItem1.Enabled = False
        Me.CopyItem1.Id = 277
        Me.CopyItem1.Name = "CopyItem1"
        '
        'PasteSpecialItem1
        '
        Me.PasteSpecialItem1.Enabled = False
        Me.PasteSpecialItem1.Id = 278
        Me.PasteSpecialItem1.Name = "PasteSpecialItem1"
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Id = 265
        Me.BarButtonGroup1.ItemLinks.Add(Me.ChangeFontNameItem1)
        Me.BarButtonGroup1.ItemLinks.Add(Me.ChangeFontSizeItem1)
        Me.BarButtonGroup1.ItemLinks.Add(Me.FontSizeIncreaseItem1)
        Me.BarButtonGroup1.ItemLinks.Add(Me.FontSizeDecreaseItem1)
        Me.BarButtonGroup1.Name = "BarButtonGroup1"
        Me.BarButtonGroup1.Tag = "{97BBE334-159B-44d9-A168-0411957565E8}"
        '
        'ChangeFontNameItem1
        '
        Me.ChangeFontNameItem1.Edit = Me.RepositoryItemFontEdit1
        Me.ChangeFontNameItem1.Enabled = False
        Me.ChangeFontNameItem1.Id = 279
        Me.ChangeFontNameItem1.Name = "ChangeFontNameItem1"
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'ChangeFontSizeItem1
        '
        Me.ChangeFontSizeItem1.Edit = Me.RepositoryItemRichEditFontSizeEdit1
        Me.ChangeFontSizeItem1.Enabled = False
        Me.ChangeFontSizeItem1.Id = 280
        Me.ChangeFontSizeItem1.Name = "ChangeFontSizeItem1"
        '
        'RepositoryItemRichEditFontSizeEdit1
        '
        Me.RepositoryItemRichEditFontSizeEdit1.AutoHeight = False
        Me.RepositoryItemRichEditFontSizeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemRichEditFontSizeEdit1.Control = Nothing
        Me.RepositoryItemRichEditFontSizeEdit1.Name = "RepositoryItemRichEditFontSizeEdit1"
        '
        'FontSizeIncreaseItem1
        '
        Me.FontSizeIncreaseItem1.Enabled = False
        Me.FontSizeIncreaseItem1.Id = 281
        Me.FontSizeIncreaseItem1.Name = "FontSizeIncreaseItem1"
        '
        'FontSizeDecreaseItem1
        '
        Me.FontSizeDecreaseItem1.Enabled = False
        Me.FontSizeDecreaseItem1.Id = 282
        Me.FontSizeDecreaseItem1.Name = "FontSizeDecreaseItem1"
        '
        'BarButtonGroup2
        '
        Me.BarButtonGroup2.Id = 266
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontBoldItem1)
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontItalicItem1)
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontUnderlineItem1)
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontDoubleUnderlineItem1)
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontStrikeoutItem1)
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontDoubleStrikeoutItem1)
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontSuperscriptItem1)
        Me.BarButtonGroup2.ItemLinks.Add(Me.ToggleFontSubscriptItem1)
        Me.BarButtonGroup2.Name = "BarButtonGroup2"
        Me.BarButtonGroup2.Tag = "{433DA7F0-03E2-4650-9DB5-66DD92D16E39}"
        '
        'ToggleFontBoldItem1
        '
        Me.ToggleFontBoldItem1.Enabled = False
        Me.ToggleFontBoldItem1.Id = 283
        Me.ToggleFontBoldItem1.Name = "ToggleFontBoldItem1"
        '
        'ToggleFontItalicItem1
        '
        Me.ToggleFontItalicItem1.Enabled = False
        Me.ToggleFontItalicItem1.Id = 284
        Me.ToggleFontItalicItem1.Name = "ToggleFontItalicItem1"
        '
        'ToggleFontUnderlineItem1
        '
        Me.ToggleFontUnderlineItem1.Enabled = False
        Me.ToggleFontUnderlineItem1.Id = 285
        Me.ToggleFontUnderlineItem1.Name = "ToggleFontUnderlineItem1"
        '
        'ToggleFontDoubleUnderlineItem1
        '
        Me.ToggleFontDoubleUnderlineItem1.Enabled = False
        Me.ToggleFontDoubleUnderlineItem1.Id = 286
        Me.ToggleFontDoubleUnderlineItem1.Name = "ToggleFontDoubleUnderlineItem1"
        '
        'ToggleFontStrikeoutItem1
        '
        Me.ToggleFontStrikeoutItem1.Enabled = False
        Me.ToggleFontStrikeoutItem1.Id = 287
        Me.ToggleFontStrikeoutItem1.Name = "ToggleFontStrikeoutItem1"
        '
        'ToggleFontDoubleStrikeoutItem1
        '
        Me.ToggleFontDoubleStrikeoutItem1.Enabled = False
        Me.ToggleFontDoubleStrikeoutItem1.Id = 288
        Me.ToggleFontDoubleStrikeoutItem1.Name = "ToggleFontDoubleStrikeoutItem1"
        '
        'ToggleFontSuperscriptItem1
        '
        Me.ToggleFontSuperscriptItem1.Enabled = False
        Me.ToggleFontSuperscriptItem1.Id = 289
        Me.ToggleFontSuperscriptItem1.Name = "ToggleFontSuperscriptItem1"
        '
        'ToggleFontSubscriptItem1
        '
        Me.ToggleFontSubscriptItem1.Enabled = False
        Me.ToggleFontSubscriptItem1.Id = 290
        Me.ToggleFontSubscriptItem1.Name = "ToggleFontSubscriptItem1"
        '
        'BarButtonGroup3
        '
        Me.BarButtonGroup3.Id = 267
        Me.BarButtonGroup3.ItemLinks.Add(Me.ChangeFontColorItem1)
        Me.BarButtonGroup3.ItemLinks.Add(Me.ChangeFontHighlightColorItem1)
        Me.BarButtonGroup3.Name = "BarButtonGroup3"
        Me.BarButtonGroup3.Tag = "{DF8C5334-EDE3-47c9-A42C-FE9A9247E180}"
        '
        'ChangeFontColorItem1
        '
        Me.ChangeFontColorItem1.Enabled = False
        Me.ChangeFontColorItem1.Id = 291
        Me.ChangeFontColorItem1.Name = "ChangeFontColorItem1"
        '
        'ChangeFontHighlightColorItem1
        '
        Me.ChangeFontHighlightColorItem1.Enabled = False
        Me.ChangeFontHighlightColorItem1.Id = 292
        Me.ChangeFontHighlightColorItem1.Name = "ChangeFontHighlightColorItem1"
        '
        'ChangeTextCaseItem1
        '
        Me.ChangeTextCaseItem1.Enabled = False
        Me.ChangeTextCaseItem1.Id = 293
        Me.ChangeTextCaseItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.MakeTextUpperCaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MakeTextLowerCaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.CapitalizeEachWordCaseItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTextCaseItem1)})
        Me.ChangeTextCaseItem1.Name = "ChangeTextCaseItem1"
        '
        'MakeTextUpperCaseItem1
        '
        Me.MakeTextUpperCaseItem1.Enabled = False
        Me.MakeTextUpperCaseItem1.Id = 294
        Me.MakeTextUpperCaseItem1.Name = "MakeTextUpperCaseItem1"
        '
        'MakeTextLowerCaseItem1
        '
        Me.MakeTextLowerCaseItem1.Enabled = False
        Me.MakeTextLowerCaseItem1.Id = 295
        Me.MakeTextLowerCaseItem1.Name = "MakeTextLowerCaseItem1"
        '
        'CapitalizeEachWordCaseItem1
        '
        Me.CapitalizeEachWordCaseItem1.Enabled = False
        Me.CapitalizeEachWordCaseItem1.Id = 296
        Me.CapitalizeEachWordCaseItem1.Name = "CapitalizeEachWordCaseItem1"
        '
        'ToggleTextCaseItem1
        '
        Me.ToggleTextCaseItem1.Enabled = False
        Me.ToggleTextCaseItem1.Id = 297
        Me.ToggleTextCaseItem1.Name = "ToggleTextCaseItem1"
        '
        'ClearFormattingItem1
        '
        Me.ClearFormattingItem1.Enabled = False
        Me.ClearFormattingItem1.Id = 298
        Me.ClearFormattingItem1.Name = "ClearFormattingItem1"
        '
        'BarButtonGroup4
        '
        Me.BarButtonGroup4.Id = 268
        Me.BarButtonGroup4.ItemLinks.Add(Me.ToggleBulletedListItem1)
        Me.BarButtonGroup4.ItemLinks.Add(Me.ToggleNumberingListItem1)
        Me.BarButtonGroup4.ItemLinks.Add(Me.ToggleMultiLevelListItem1)
        Me.BarButtonGroup4.Name = "BarButtonGroup4"
        Me.BarButtonGroup4.Tag = "{0B3A7A43-3079-4ce0-83A8-3789F5F6DC9F}"
        '
        'ToggleBulletedListItem1
        '
        Me.ToggleBulletedListItem1.Enabled = False
        Me.ToggleBulletedListItem1.Id = 299
        Me.ToggleBulletedListItem1.Name = "ToggleBulletedListItem1"
        '
        'ToggleNumberingListItem1
        '
        Me.ToggleNumberingListItem1.Enabled = False
        Me.ToggleNumberingListItem1.Id = 300
        Me.ToggleNumberingListItem1.Name = "ToggleNumberingListItem1"
        '
        'ToggleMultiLevelListItem1
        '
        Me.ToggleMultiLevelListItem1.Enabled = False
        Me.ToggleMultiLevelListItem1.Id = 301
        Me.ToggleMultiLevelListItem1.Name = "ToggleMultiLevelListItem1"
        '
        'BarButtonGroup5
        '
        Me.BarButtonGroup5.Id = 269
        Me.BarButtonGroup5.ItemLinks.Add(Me.DecreaseIndentItem1)
        Me.BarButtonGroup5.ItemLinks.Add(Me.IncreaseIndentItem1)
        Me.BarButtonGroup5.ItemLinks.Add(Me.ToggleShowWhitespaceItem1)
        Me.BarButtonGroup5.Name = "BarButtonGroup5"
        Me.BarButtonGroup5.Tag = "{4747D5AB-2BEB-4ea6-9A1D-8E4FB36F1B40}"
    End Sub

End Class
End Namespace
