Namespace allaNia
Partial Class Dashboard
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItem1 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard))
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
        Dim GalleryItemGroup3 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItemGroup4 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim SkinPaddingEdges1 As DevExpress.Skins.SkinPaddingEdges = New DevExpress.Skins.SkinPaddingEdges()
        Dim ChartInsideHorizontalLegendGalleryGroup11 As DevExpress.DashboardWin.Bars.ChartInsideHorizontalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartInsideHorizontalLegendGalleryGroup()
        Dim ChartLegendInsideTopLeftHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftHorizontalGalleryItem()
        Dim ChartLegendInsideTopCenterHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterHorizontalGalleryItem()
        Dim ChartLegendInsideTopRightHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightHorizontalGalleryItem()
        Dim ChartLegendInsideBottomLeftHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftHorizontalGalleryItem()
        Dim ChartLegendInsideBottomCenterHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterHorizontalGalleryItem()
        Dim ChartLegendInsideBottomRightHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightHorizontalGalleryItem()
        Dim ChartInsideVerticalLegendGalleryGroup8 As DevExpress.DashboardWin.Bars.ChartInsideVerticalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartInsideVerticalLegendGalleryGroup()
        Dim ChartLegendInsideTopLeftVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopLeftVerticalGalleryItem()
        Dim ChartLegendInsideTopCenterVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopCenterVerticalGalleryItem()
        Dim ChartLegendInsideTopRightVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideTopRightVerticalGalleryItem()
        Dim ChartLegendInsideBottomLeftVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomLeftVerticalGalleryItem()
        Dim ChartLegendInsideBottomCenterVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomCenterVerticalGalleryItem()
        Dim ChartLegendInsideBottomRightVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendInsideBottomRightVerticalGalleryItem()
        Dim ChartOutsideHorizontalLegendGalleryGroup11 As DevExpress.DashboardWin.Bars.ChartOutsideHorizontalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartOutsideHorizontalLegendGalleryGroup()
        Dim ChartLegendOutsideTopLeftHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftHorizontalGalleryItem()
        Dim ChartLegendOutsideTopCenterHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopCenterHorizontalGalleryItem()
        Dim ChartLegendOutsideTopRightHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomLeftHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomCenterHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomCenterHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomCenterHorizontalGalleryItem()
        Dim ChartLegendOutsideBottomRightHorizontalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightHorizontalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightHorizontalGalleryItem()
        Dim ChartOutsideVerticalLegendGalleryGroup9 As DevExpress.DashboardWin.Bars.ChartOutsideVerticalLegendGalleryGroup = New DevExpress.DashboardWin.Bars.ChartOutsideVerticalLegendGalleryGroup()
        Dim ChartLegendOutsideTopLeftVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopLeftVerticalGalleryItem()
        Dim ChartLegendOutsideTopRightVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideTopRightVerticalGalleryItem()
        Dim ChartLegendOutsideBottomLeftVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomLeftVerticalGalleryItem()
        Dim ChartLegendOutsideBottomRightVerticalGalleryItem11 As DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightVerticalGalleryItem = New DevExpress.DashboardWin.Bars.ChartLegendOutsideBottomRightVerticalGalleryItem()
        '
        'DashboardSkinsBarItem1
        '
        GalleryItemGroup1.Caption = "Standard Skins"
        GalleryItem1.Caption = "DevExpress Style"
        GalleryItem1.Checked = True
        GalleryItem1.Hint = "DevExpress Style"
        GalleryItem1.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem1.Tag = "DevExpress Style"
        GalleryItem1.Value = "DevExpress Style"
        GalleryItem2.Caption = "DevExpress Dark Style"
        GalleryItem2.Hint = "DevExpress Dark Style"
        GalleryItem2.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage1"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem2.Tag = "DevExpress Dark Style"
        GalleryItem2.Value = "DevExpress Dark Style"
        GalleryItem3.Caption = "Office 2016 Colorful"
        GalleryItem3.Hint = "Office 2016 Colorful"
        GalleryItem3.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage2"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem3.Tag = "Office 2016 Colorful"
        GalleryItem3.Value = "Office 2016 Colorful"
        GalleryItem4.Caption = "Office 2016 Dark"
        GalleryItem4.Hint = "Office 2016 Dark"
        GalleryItem4.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage3"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem4.Tag = "Office 2016 Dark"
        GalleryItem4.Value = "Office 2016 Dark"
        GalleryItem5.Caption = "Office 2016 Black"
        GalleryItem5.Hint = "Office 2016 Black"
        GalleryItem5.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage4"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem5.Tag = "Office 2016 Black"
        GalleryItem5.Value = "Office 2016 Black"
        GalleryItem6.Caption = "The Bezier"
        GalleryItem6.Hint = "The Bezier"
        GalleryItem6.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage5"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem6.Tag = "The Bezier"
        GalleryItem6.Value = "The Bezier"
        GalleryItem7.Caption = "Office 2013 White"
        GalleryItem7.Hint = "Office 2013 White"
        GalleryItem7.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage6"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem7.Tag = "Office 2013"
        GalleryItem7.Value = "Office 2013"
        GalleryItem8.Caption = "Office 2013 Dark Gray"
        GalleryItem8.Hint = "Office 2013 Dark Gray"
        GalleryItem8.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage7"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem8.Tag = "Office 2013 Dark Gray"
        GalleryItem8.Value = "Office 2013 Dark Gray"
        GalleryItem9.Caption = "Office 2013 Light Gray"
        GalleryItem9.Hint = "Office 2013 Light Gray"
        GalleryItem9.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage8"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem9.Tag = "Office 2013 Light Gray"
        GalleryItem9.Value = "Office 2013 Light Gray"
        GalleryItem10.Caption = "Office 2010 Blue"
        GalleryItem10.Hint = "Office 2010 Blue"
        GalleryItem10.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage9"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem10.Tag = "Office 2010 Blue"
        GalleryItem10.Value = "Office 2010 Blue"
        GalleryItem11.Caption = "Office 2010 Black"
        GalleryItem11.Hint = "Office 2010 Black"
        GalleryItem11.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage10"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem11.Tag = "Office 2010 Black"
        GalleryItem11.Value = "Office 2010 Black"
        GalleryItem12.Caption = "Office 2010 Silver"
        GalleryItem12.Hint = "Office 2010 Silver"
        GalleryItem12.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage11"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem12.Tag = "Office 2010 Silver"
        GalleryItem12.Value = "Office 2010 Silver"
        GalleryItem13.Caption = "Visual Studio 2013 Blue"
        GalleryItem13.Hint = "Visual Studio 2013 Blue"
        GalleryItem13.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage12"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem13.Tag = "Visual Studio 2013 Blue"
        GalleryItem13.Value = "Visual Studio 2013 Blue"
        GalleryItem14.Caption = "Visual Studio 2013 Dark"
        GalleryItem14.Hint = "Visual Studio 2013 Dark"
        GalleryItem14.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage13"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem14.Tag = "Visual Studio 2013 Dark"
        GalleryItem14.Value = "Visual Studio 2013 Dark"
        GalleryItem15.Caption = "Visual Studio 2013 Light"
        GalleryItem15.Hint = "Visual Studio 2013 Light"
        GalleryItem15.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage14"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem15.Tag = "Visual Studio 2013 Light"
        GalleryItem15.Value = "Visual Studio 2013 Light"
        GalleryItem16.Caption = "Seven Classic"
        GalleryItem16.Hint = "Seven Classic"
        GalleryItem16.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage15"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem16.Tag = "Seven Classic"
        GalleryItem16.Value = "Seven Classic"
        GalleryItem17.Caption = "Visual Studio 2010"
        GalleryItem17.Hint = "Visual Studio 2010"
        GalleryItem17.ImageOptions.SvgImage = CType(resources.GetObject("resource.SvgImage16"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem17.Tag = "VS2010"
        GalleryItem17.Value = "VS2010"
        GalleryItemGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {GalleryItem1, GalleryItem2, GalleryItem3, GalleryItem4, GalleryItem5, GalleryItem6, GalleryItem7, GalleryItem8, GalleryItem9, GalleryItem10, GalleryItem11, GalleryItem12, GalleryItem13, GalleryItem14, GalleryItem15, GalleryItem16, GalleryItem17})
        GalleryItemGroup2.Caption = "Bonus Skins"
        GalleryItemGroup2.Visible = False
        GalleryItemGroup3.Caption = "Theme Skins"
        GalleryItemGroup3.Visible = False
        GalleryItemGroup4.Caption = "Custom Skins"
        GalleryItemGroup4.Visible = False
        Me.DashboardSkinsBarItem1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1, GalleryItemGroup2, GalleryItemGroup3, GalleryItemGroup4})
        Me.DashboardSkinsBarItem1.Gallery.ImageSize = New System.Drawing.Size(16, 16)
        Me.DashboardSkinsBarItem1.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleRadio
        Me.DashboardSkinsBarItem1.Gallery.ItemImageLayout = CType(15, DevExpress.Utils.Drawing.ImageLayoutMode)
        Me.DashboardSkinsBarItem1.Gallery.ItemImageLocation = CType(3, DevExpress.Utils.Locations)
        SkinPaddingEdges1.Left = 8
        SkinPaddingEdges1.Right = 8
        Me.DashboardSkinsBarItem1.Gallery.ItemImagePadding = SkinPaddingEdges1
        Me.DashboardSkinsBarItem1.Gallery.ScaleImages = DevExpress.Utils.DefaultBoolean.[False]
        Me.DashboardSkinsBarItem1.Id = 84
        Me.DashboardSkinsBarItem1.ImageOptions.SvgImage = CType(resources.GetObject("DashboardSkinsBarItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DashboardSkinsBarItem1.Name = "DashboardSkinsBarItem1"
        '
        'PivotToolsBar1
        '
        Me.PivotToolsBar1.Control = Me.DashboardDesigner1
        Me.PivotToolsBar1.DockCol = 20
        Me.PivotToolsBar1.DockRow = 0
        Me.PivotToolsBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.PivotToolsBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.EditFilterBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.ClearFilterBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(Me.IgnoreMasterFiltersBarItem1), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.ShowItemCaptionBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.EditItemNamesBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotInitialStateBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowTotalsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowGrandTotalsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotLayoutTypeBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotRowTotalsPositionBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotColumnTotalsPositionBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotValuesPositionBarItem1), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.PivotResetLayoutOptionsBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle))})
        Me.PivotToolsBar1.Visible = False
        '
        'EditFilterBarItem1
        '
        Me.EditFilterBarItem1.Id = 85
        Me.EditFilterBarItem1.Name = "EditFilterBarItem1"
        '
        'ClearFilterBarItem1
        '
        Me.ClearFilterBarItem1.Id = 86
        Me.ClearFilterBarItem1.Name = "ClearFilterBarItem1"
        '
        'IgnoreMasterFiltersBarItem1
        '
        Me.IgnoreMasterFiltersBarItem1.Id = 87
        Me.IgnoreMasterFiltersBarItem1.Name = "IgnoreMasterFiltersBarItem1"
        '
        'ShowItemCaptionBarItem1
        '
        Me.ShowItemCaptionBarItem1.Id = 88
        Me.ShowItemCaptionBarItem1.Name = "ShowItemCaptionBarItem1"
        '
        'EditItemNamesBarItem1
        '
        Me.EditItemNamesBarItem1.Id = 89
        Me.EditItemNamesBarItem1.Name = "EditItemNamesBarItem1"
        '
        'PivotInitialStateBarItem1
        '
        Me.PivotInitialStateBarItem1.Id = 90
        Me.PivotInitialStateBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotAutoExpandColumnBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotAutoExpandRowBarItem1)})
        Me.PivotInitialStateBarItem1.Name = "PivotInitialStateBarItem1"
        Me.PivotInitialStateBarItem1.PaintStyle = CType(2, DevExpress.XtraBars.BarItemPaintStyle)
        '
        'PivotAutoExpandColumnBarItem1
        '
        Me.PivotAutoExpandColumnBarItem1.Id = 91
        Me.PivotAutoExpandColumnBarItem1.Name = "PivotAutoExpandColumnBarItem1"
        '
        'PivotAutoExpandRowBarItem1
        '
        Me.PivotAutoExpandRowBarItem1.Id = 92
        Me.PivotAutoExpandRowBarItem1.Name = "PivotAutoExpandRowBarItem1"
        '
        'PivotShowTotalsBarItem1
        '
        Me.PivotShowTotalsBarItem1.Id = 93
        Me.PivotShowTotalsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowColumnTotalsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowRowTotalsBarItem1)})
        Me.PivotShowTotalsBarItem1.Name = "PivotShowTotalsBarItem1"
        Me.PivotShowTotalsBarItem1.PaintStyle = CType(2, DevExpress.XtraBars.BarItemPaintStyle)
        '
        'PivotShowColumnTotalsBarItem1
        '
        Me.PivotShowColumnTotalsBarItem1.Id = 94
        Me.PivotShowColumnTotalsBarItem1.Name = "PivotShowColumnTotalsBarItem1"
        '
        'PivotShowRowTotalsBarItem1
        '
        Me.PivotShowRowTotalsBarItem1.Id = 95
        Me.PivotShowRowTotalsBarItem1.Name = "PivotShowRowTotalsBarItem1"
        '
        'PivotShowGrandTotalsBarItem1
        '
        Me.PivotShowGrandTotalsBarItem1.Id = 96
        Me.PivotShowGrandTotalsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowColumnGrandTotalsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowRowGrandTotalsBarItem1)})
        Me.PivotShowGrandTotalsBarItem1.Name = "PivotShowGrandTotalsBarItem1"
        Me.PivotShowGrandTotalsBarItem1.PaintStyle = CType(2, DevExpress.XtraBars.BarItemPaintStyle)
        '
        'PivotShowColumnGrandTotalsBarItem1
        '
        Me.PivotShowColumnGrandTotalsBarItem1.Id = 97
        Me.PivotShowColumnGrandTotalsBarItem1.Name = "PivotShowColumnGrandTotalsBarItem1"
        '
        'PivotShowRowGrandTotalsBarItem1
        '
        Me.PivotShowRowGrandTotalsBarItem1.Id = 98
        Me.PivotShowRowGrandTotalsBarItem1.Name = "PivotShowRowGrandTotalsBarItem1"
        '
        'PivotLayoutTypeBarItem1
        '
        Me.PivotLayoutTypeBarItem1.Id = 99
        Me.PivotLayoutTypeBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotLayoutTypeCompactBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotLayoutTypeTabularBarItem1)})
        Me.PivotLayoutTypeBarItem1.Name = "PivotLayoutTypeBarItem1"
        Me.PivotLayoutTypeBarItem1.PaintStyle = CType(2, DevExpress.XtraBars.BarItemPaintStyle)
        '
        'PivotLayoutTypeCompactBarItem1
        '
        Me.PivotLayoutTypeCompactBarItem1.Id = 100
        Me.PivotLayoutTypeCompactBarItem1.Name = "PivotLayoutTypeCompactBarItem1"
        '
        'PivotLayoutTypeTabularBarItem1
        '
        Me.PivotLayoutTypeTabularBarItem1.Id = 101
        Me.PivotLayoutTypeTabularBarItem1.Name = "PivotLayoutTypeTabularBarItem1"
        '
        'PivotRowTotalsPositionBarItem1
        '
        Me.PivotRowTotalsPositionBarItem1.Id = 102
        Me.PivotRowTotalsPositionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotRowTotalsPositionTopBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotRowTotalsPositionBottomBarItem1)})
        Me.PivotRowTotalsPositionBarItem1.Name = "PivotRowTotalsPositionBarItem1"
        Me.PivotRowTotalsPositionBarItem1.PaintStyle = CType(2, DevExpress.XtraBars.BarItemPaintStyle)
        '
        'PivotRowTotalsPositionTopBarItem1
        '
        Me.PivotRowTotalsPositionTopBarItem1.Id = 103
        Me.PivotRowTotalsPositionTopBarItem1.Name = "PivotRowTotalsPositionTopBarItem1"
        '
        'PivotRowTotalsPositionBottomBarItem1
        '
        Me.PivotRowTotalsPositionBottomBarItem1.Id = 104
        Me.PivotRowTotalsPositionBottomBarItem1.Name = "PivotRowTotalsPositionBottomBarItem1"
        '
        'PivotColumnTotalsPositionBarItem1
        '
        Me.PivotColumnTotalsPositionBarItem1.Id = 105
        Me.PivotColumnTotalsPositionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotColumnTotalsPositionNearBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotColumnTotalsPositionFarBarItem1)})
        Me.PivotColumnTotalsPositionBarItem1.Name = "PivotColumnTotalsPositionBarItem1"
        Me.PivotColumnTotalsPositionBarItem1.PaintStyle = CType(2, DevExpress.XtraBars.BarItemPaintStyle)
        '
        'PivotColumnTotalsPositionNearBarItem1
        '
        Me.PivotColumnTotalsPositionNearBarItem1.Id = 106
        Me.PivotColumnTotalsPositionNearBarItem1.Name = "PivotColumnTotalsPositionNearBarItem1"
        '
        'PivotColumnTotalsPositionFarBarItem1
        '
        Me.PivotColumnTotalsPositionFarBarItem1.Id = 107
        Me.PivotColumnTotalsPositionFarBarItem1.Name = "PivotColumnTotalsPositionFarBarItem1"
        '
        'PivotValuesPositionBarItem1
        '
        Me.PivotValuesPositionBarItem1.Id = 108
        Me.PivotValuesPositionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotValuesPositionColumnsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotValuesPositionRowsBarItem1)})
        Me.PivotValuesPositionBarItem1.Name = "PivotValuesPositionBarItem1"
        Me.PivotValuesPositionBarItem1.PaintStyle = CType(2, DevExpress.XtraBars.BarItemPaintStyle)
        '
        'PivotValuesPositionColumnsBarItem1
        '
        Me.PivotValuesPositionColumnsBarItem1.Id = 109
        Me.PivotValuesPositionColumnsBarItem1.Name = "PivotValuesPositionColumnsBarItem1"
        '
        'PivotValuesPositionRowsBarItem1
        '
        Me.PivotValuesPositionRowsBarItem1.Id = 110
        Me.PivotValuesPositionRowsBarItem1.Name = "PivotValuesPositionRowsBarItem1"
        '
        'PivotResetLayoutOptionsBarItem1
        '
        Me.PivotResetLayoutOptionsBarItem1.Id = 111
        Me.PivotResetLayoutOptionsBarItem1.Name = "PivotResetLayoutOptionsBarItem1"
        '
        'GridToolsBar1
        '
        Me.GridToolsBar1.Control = Me.DashboardDesigner1
        Me.GridToolsBar1.DockCol = 19
        Me.GridToolsBar1.DockRow = 0
        Me.GridToolsBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.GridToolsBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.EditFilterBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.ClearFilterBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(Me.MasterFilterBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MultipleValuesMasterFilterBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DrillDownBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.CrossDataSourceFilteringBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.IgnoreMasterFiltersBarItem1), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.ShowItemCaptionBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.EditItemNamesBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(Me.GridHorizontalLinesBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GridVerticalLinesBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GridBandedRowsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GridMergeCellsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GridColumnHeadersBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GridWordWrapBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GridAutoFitToContentsColumnWidthModeBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GridAutoFitToGridColumnWidthModeBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ManualGridColumnWidthModeBarItem1)})
        Me.GridToolsBar1.Visible = False
        '
        'MasterFilterBarItem1
        '
        Me.MasterFilterBarItem1.Id = 112
        Me.MasterFilterBarItem1.Name = "MasterFilterBarItem1"
        '
        'MultipleValuesMasterFilterBarItem1
        '
        Me.MultipleValuesMasterFilterBarItem1.Id = 113
        Me.MultipleValuesMasterFilterBarItem1.Name = "MultipleValuesMasterFilterBarItem1"
        '
        'DrillDownBarItem1
        '
        Me.DrillDownBarItem1.Id = 114
        Me.DrillDownBarItem1.Name = "DrillDownBarItem1"
        '
        'CrossDataSourceFilteringBarItem1
        '
        Me.CrossDataSourceFilteringBarItem1.Id = 115
        Me.CrossDataSourceFilteringBarItem1.Name = "CrossDataSourceFilteringBarItem1"
        '
        'GridHorizontalLinesBarItem1
        '
        Me.GridHorizontalLinesBarItem1.Id = 116
        Me.GridHorizontalLinesBarItem1.Name = "GridHorizontalLinesBarItem1"
        '
        'GridVerticalLinesBarItem1
        '
        Me.GridVerticalLinesBarItem1.Id = 117
        Me.GridVerticalLinesBarItem1.Name = "GridVerticalLinesBarItem1"
        '
        'GridBandedRowsBarItem1
        '
        Me.GridBandedRowsBarItem1.Id = 118
        Me.GridBandedRowsBarItem1.Name = "GridBandedRowsBarItem1"
        '
        'GridMergeCellsBarItem1
        '
        Me.GridMergeCellsBarItem1.Id = 119
        Me.GridMergeCellsBarItem1.Name = "GridMergeCellsBarItem1"
        '
        'GridColumnHeadersBarItem1
        '
        Me.GridColumnHeadersBarItem1.Id = 120
        Me.GridColumnHeadersBarItem1.Name = "GridColumnHeadersBarItem1"
        '
        'GridWordWrapBarItem1
        '
        Me.GridWordWrapBarItem1.Id = 121
        Me.GridWordWrapBarItem1.Name = "GridWordWrapBarItem1"
        '
        'GridAutoFitToContentsColumnWidthModeBarItem1
        '
        Me.GridAutoFitToContentsColumnWidthModeBarItem1.Id = 122
        Me.GridAutoFitToContentsColumnWidthModeBarItem1.Name = "GridAutoFitToContentsColumnWidthModeBarItem1"
        '
        'GridAutoFitToGridColumnWidthModeBarItem1
        '
        Me.GridAutoFitToGridColumnWidthModeBarItem1.Id = 123
        Me.GridAutoFitToGridColumnWidthModeBarItem1.Name = "GridAutoFitToGridColumnWidthModeBarItem1"
        '
        'ManualGridColumnWidthModeBarItem1
        '
        Me.ManualGridColumnWidthModeBarItem1.Id = 124
        Me.ManualGridColumnWidthModeBarItem1.Name = "ManualGridColumnWidthModeBarItem1"
        '
        'ChartToolsBar1
        '
        Me.ChartToolsBar1.Control = Me.DashboardDesigner1
        Me.ChartToolsBar1.DockCol = 18
        Me.ChartToolsBar1.DockRow = 0
        Me.ChartToolsBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.ChartToolsBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.EditFilterBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.ClearFilterBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(Me.MasterFilterBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MultipleValuesMasterFilterBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DrillDownBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.CrossDataSourceFilteringBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.IgnoreMasterFiltersBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChartTargetDimensionsArgumentsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChartTargetDimensionsSeriesBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChartTargetDimensionsPointsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.ShowItemCaptionBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(CType(4, DevExpress.XtraBars.BarLinkUserDefines), Me.EditItemNamesBarItem1, CType(2, DevExpress.XtraBars.BarItemPaintStyle)), New DevExpress.XtraBars.LinkPersistInfo(Me.ChartRotateBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChartXAxisSettingsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChartYAxisSettingsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChartShowLegendBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GalleryChartLegendPositionItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.GalleryChartSeriesTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.UseGlobalColorsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.UseLocalColorsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.EditActualColorsBarItem1)})
        Me.ChartToolsBar1.Visible = False
        '
        'ChartTargetDimensionsArgumentsBarItem1
        '
        Me.ChartTargetDimensionsArgumentsBarItem1.Id = 125
        Me.ChartTargetDimensionsArgumentsBarItem1.Name = "ChartTargetDimensionsArgumentsBarItem1"
        '
        'ChartTargetDimensionsSeriesBarItem1
        '
        Me.ChartTargetDimensionsSeriesBarItem1.Id = 126
        Me.ChartTargetDimensionsSeriesBarItem1.Name = "ChartTargetDimensionsSeriesBarItem1"
        '
        'ChartTargetDimensionsPointsBarItem1
        '
        Me.ChartTargetDimensionsPointsBarItem1.Id = 127
        Me.ChartTargetDimensionsPointsBarItem1.Name = "ChartTargetDimensionsPointsBarItem1"
        '
        'ChartRotateBarItem1
        '
        Me.ChartRotateBarItem1.Id = 128
        Me.ChartRotateBarItem1.Name = "ChartRotateBarItem1"
        '
        'ChartXAxisSettingsBarItem1
        '
        Me.ChartXAxisSettingsBarItem1.Id = 129
        Me.ChartXAxisSettingsBarItem1.Name = "ChartXAxisSettingsBarItem1"
        '
        'ChartYAxisSettingsBarItem1
        '
        Me.ChartYAxisSettingsBarItem1.Id = 130
        Me.ChartYAxisSettingsBarItem1.Name = "ChartYAxisSettingsBarItem1"
        '
        'ChartShowLegendBarItem1
        '
        Me.ChartShowLegendBarItem1.Id = 131
        Me.ChartShowLegendBarItem1.Name = "ChartShowLegendBarItem1"
        '
        'GalleryChartLegendPositionItem1
        '
        Me.GalleryChartLegendPositionItem1.Gallery.ColumnCount = 3
        ChartLegendInsideTopLeftHorizontalGalleryItem11.Caption = ""
        ChartLegendInsideTopLeftHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ChartLegendInsideTopCenterHorizontalGalleryItem11.Caption = ""
        ChartLegendInsideTopCenterHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ChartLegendInsideTopRightHorizontalGalleryItem11.Caption = ""
        ChartLegendInsideTopRightHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ChartLegendInsideBottomLeftHorizontalGalleryItem11.Caption = ""
        ChartLegendInsideBottomLeftHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ChartLegendInsideBottomCenterHorizontalGalleryItem11.Caption = ""
        ChartLegendInsideBottomCenterHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ChartLegendInsideBottomRightHorizontalGalleryItem11.Caption = ""
        ChartLegendInsideBottomRightHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ChartInsideHorizontalLegendGalleryGroup11.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendInsideTopLeftHorizontalGalleryItem11, ChartLegendInsideTopCenterHorizontalGalleryItem11, ChartLegendInsideTopRightHorizontalGalleryItem11, ChartLegendInsideBottomLeftHorizontalGalleryItem11, ChartLegendInsideBottomCenterHorizontalGalleryItem11, ChartLegendInsideBottomRightHorizontalGalleryItem11})
        ChartLegendInsideTopLeftVerticalGalleryItem11.Caption = ""
        ChartLegendInsideTopLeftVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ChartLegendInsideTopCenterVerticalGalleryItem11.Caption = ""
        ChartLegendInsideTopCenterVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ChartLegendInsideTopRightVerticalGalleryItem11.Caption = ""
        ChartLegendInsideTopRightVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ChartLegendInsideBottomLeftVerticalGalleryItem11.Caption = ""
        ChartLegendInsideBottomLeftVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ChartLegendInsideBottomCenterVerticalGalleryItem11.Caption = ""
        ChartLegendInsideBottomCenterVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ChartLegendInsideBottomRightVerticalGalleryItem11.Caption = ""
        ChartLegendInsideBottomRightVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ChartInsideVerticalLegendGalleryGroup8.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendInsideTopLeftVerticalGalleryItem11, ChartLegendInsideTopCenterVerticalGalleryItem11, ChartLegendInsideTopRightVerticalGalleryItem11, ChartLegendInsideBottomLeftVerticalGalleryItem11, ChartLegendInsideBottomCenterVerticalGalleryItem11, ChartLegendInsideBottomRightVerticalGalleryItem11})
        ChartLegendOutsideTopLeftHorizontalGalleryItem11.Caption = ""
        ChartLegendOutsideTopLeftHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ChartLegendOutsideTopCenterHorizontalGalleryItem11.Caption = ""
        ChartLegendOutsideTopCenterHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ChartLegendOutsideTopRightHorizontalGalleryItem11.Caption = ""
        ChartLegendOutsideTopRightHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ChartLegendOutsideBottomLeftHorizontalGalleryItem11.Caption = ""
        ChartLegendOutsideBottomLeftHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ChartLegendOutsideBottomCenterHorizontalGalleryItem11.Caption = ""
        ChartLegendOutsideBottomCenterHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ChartLegendOutsideBottomRightHorizontalGalleryItem11.Caption = ""
        ChartLegendOutsideBottomRightHorizontalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        ChartOutsideHorizontalLegendGalleryGroup11.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendOutsideTopLeftHorizontalGalleryItem11, ChartLegendOutsideTopCenterHorizontalGalleryItem11, ChartLegendOutsideTopRightHorizontalGalleryItem11, ChartLegendOutsideBottomLeftHorizontalGalleryItem11, ChartLegendOutsideBottomCenterHorizontalGalleryItem11, ChartLegendOutsideBottomRightHorizontalGalleryItem11})
        ChartLegendOutsideTopLeftVerticalGalleryItem11.Caption = ""
        ChartLegendOutsideTopLeftVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        ChartLegendOutsideTopRightVerticalGalleryItem11.Caption = ""
        ChartLegendOutsideTopRightVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        ChartLegendOutsideBottomLeftVerticalGalleryItem11.Caption = ""
        ChartLegendOutsideBottomLeftVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        ChartLegendOutsideBottomRightVerticalGalleryItem11.Caption = ""
        ChartLegendOutsideBottomRightVerticalGalleryItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image21"), System.Drawing.Image)
        ChartOutsideVerticalLegendGalleryGroup9.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {ChartLegendOutsideTopLeftVerticalGalleryItem11, ChartLegendOutsideTopRightVerticalGalleryItem11, ChartLegendOutsideBottomLeftVerticalGalleryItem11, ChartLegendOutsideBottomRightVerticalGalleryItem11})
        Me.GalleryChartLegendPositionItem1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartInsideHorizontalLegendGalleryGroup11, ChartInsideVerticalLegendGalleryGroup8, ChartOutsideHorizontalLegendGalleryGroup11, ChartOutsideVerticalLegendGalleryGroup9})
        Me.GalleryChartLegendPositionItem1.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.GalleryChartLegendPositionItem1.Gallery.RowCount = 8
        Me.GalleryChartLegendPositionItem1.Id = 132
        Me.GalleryChartLegendPositionItem1.Name = "GalleryChartLegendPositionItem1"
    End Sub

End Class
End Namespace
