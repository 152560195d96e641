Namespace allaNia
Partial Class Dashboard
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents DataSourceBar1 As DevExpress.DashboardWin.Bars.DataSourceBar
    Friend WithEvents NewDataSourceBarItem1 As DevExpress.DashboardWin.Bars.NewDataSourceBarItem
    Friend WithEvents EditSqlConnectionBarItem1 As DevExpress.DashboardWin.Bars.EditSqlConnectionBarItem
    Friend WithEvents EditOlapConnectionBarItem1 As DevExpress.DashboardWin.Bars.EditOlapConnectionBarItem
    Friend WithEvents EditObjectDataSourceBarItem1 As DevExpress.DashboardWin.Bars.EditObjectDataSourceBarItem
    Friend WithEvents EditExcelDataSourceBarItem1 As DevExpress.DashboardWin.Bars.EditExcelDataSourceBarItem
    Friend WithEvents EditEFDataSourceBarItem1 As DevExpress.DashboardWin.Bars.EditEFDataSourceBarItem
    Friend WithEvents EditExtractOptionsBarItem1 As DevExpress.DashboardWin.Bars.EditExtractOptionsBarItem
    Friend WithEvents RenameDataSourceBarItem1 As DevExpress.DashboardWin.Bars.RenameDataSourceBarItem
    Friend WithEvents DeleteDataSourceBarItem1 As DevExpress.DashboardWin.Bars.DeleteDataSourceBarItem
    Friend WithEvents ServerModeBarItem1 As DevExpress.DashboardWin.Bars.ServerModeBarItem
    Friend WithEvents UpateDataExtractBarItem1 As DevExpress.DashboardWin.Bars.UpateDataExtractBarItem
    Friend WithEvents AddCalculatedFieldBarItem1 As DevExpress.DashboardWin.Bars.AddCalculatedFieldBarItem
    Friend WithEvents AddQueryBarItem1 As DevExpress.DashboardWin.Bars.AddQueryBarItem
    Friend WithEvents EditQueryBarItem1 As DevExpress.DashboardWin.Bars.EditQueryBarItem
    Friend WithEvents RenameQueryBarItem1 As DevExpress.DashboardWin.Bars.RenameQueryBarItem
    Friend WithEvents EditQueryFilterBarItem1 As DevExpress.DashboardWin.Bars.EditQueryFilterBarItem
    Friend WithEvents DeleteQueryBarItem1 As DevExpress.DashboardWin.Bars.DeleteQueryBarItem
    Friend WithEvents EditExtractSourceConnectionBarItem1 As DevExpress.DashboardWin.Bars.EditExtractSourceConnectionBarItem
    Friend WithEvents EditExtractSourceBarItem1 As DevExpress.DashboardWin.Bars.EditExtractSourceBarItem
    Friend WithEvents EditExtractSourceQueryBarItem1 As DevExpress.DashboardWin.Bars.EditExtractSourceQueryBarItem
    Friend WithEvents EditDataSourceFilterBarItem1 As DevExpress.DashboardWin.Bars.EditDataSourceFilterBarItem
    Friend WithEvents ClearDataSourceFilterBarItem1 As DevExpress.DashboardWin.Bars.ClearDataSourceFilterBarItem
    Friend WithEvents ViewBar1 As DevExpress.DashboardWin.Bars.ViewBar
    Friend WithEvents DashboardSkinsBarItem1 As DevExpress.DashboardWin.Bars.DashboardSkinsBarItem
    Friend WithEvents PivotToolsBar1 As DevExpress.DashboardWin.Bars.PivotToolsBar
    Friend WithEvents EditFilterBarItem1 As DevExpress.DashboardWin.Bars.EditFilterBarItem
    Friend WithEvents ClearFilterBarItem1 As DevExpress.DashboardWin.Bars.ClearFilterBarItem
    Friend WithEvents IgnoreMasterFiltersBarItem1 As DevExpress.DashboardWin.Bars.IgnoreMasterFiltersBarItem
    Friend WithEvents ShowItemCaptionBarItem1 As DevExpress.DashboardWin.Bars.ShowItemCaptionBarItem
    Friend WithEvents EditItemNamesBarItem1 As DevExpress.DashboardWin.Bars.EditItemNamesBarItem
    Friend WithEvents PivotInitialStateBarItem1 As DevExpress.DashboardWin.Bars.PivotInitialStateBarItem
    Friend WithEvents PivotAutoExpandColumnBarItem1 As DevExpress.DashboardWin.Bars.PivotAutoExpandColumnBarItem
    Friend WithEvents PivotAutoExpandRowBarItem1 As DevExpress.DashboardWin.Bars.PivotAutoExpandRowBarItem
    Friend WithEvents PivotShowTotalsBarItem1 As DevExpress.DashboardWin.Bars.PivotShowTotalsBarItem
    Friend WithEvents PivotShowColumnTotalsBarItem1 As DevExpress.DashboardWin.Bars.PivotShowColumnTotalsBarItem
    Friend WithEvents PivotShowRowTotalsBarItem1 As DevExpress.DashboardWin.Bars.PivotShowRowTotalsBarItem
    Friend WithEvents PivotShowGrandTotalsBarItem1 As DevExpress.DashboardWin.Bars.PivotShowGrandTotalsBarItem
    Friend WithEvents PivotShowColumnGrandTotalsBarItem1 As DevExpress.DashboardWin.Bars.PivotShowColumnGrandTotalsBarItem
    Friend WithEvents PivotShowRowGrandTotalsBarItem1 As DevExpress.DashboardWin.Bars.PivotShowRowGrandTotalsBarItem
    Friend WithEvents PivotLayoutTypeBarItem1 As DevExpress.DashboardWin.Bars.PivotLayoutTypeBarItem
    Friend WithEvents PivotLayoutTypeCompactBarItem1 As DevExpress.DashboardWin.Bars.PivotLayoutTypeCompactBarItem
    Friend WithEvents PivotLayoutTypeTabularBarItem1 As DevExpress.DashboardWin.Bars.PivotLayoutTypeTabularBarItem
    Friend WithEvents PivotRowTotalsPositionBarItem1 As DevExpress.DashboardWin.Bars.PivotRowTotalsPositionBarItem
    Friend WithEvents PivotRowTotalsPositionTopBarItem1 As DevExpress.DashboardWin.Bars.PivotRowTotalsPositionTopBarItem
    Friend WithEvents PivotRowTotalsPositionBottomBarItem1 As DevExpress.DashboardWin.Bars.PivotRowTotalsPositionBottomBarItem
    Friend WithEvents PivotColumnTotalsPositionBarItem1 As DevExpress.DashboardWin.Bars.PivotColumnTotalsPositionBarItem
    Friend WithEvents PivotColumnTotalsPositionNearBarItem1 As DevExpress.DashboardWin.Bars.PivotColumnTotalsPositionNearBarItem
    Friend WithEvents PivotColumnTotalsPositionFarBarItem1 As DevExpress.DashboardWin.Bars.PivotColumnTotalsPositionFarBarItem
    Friend WithEvents PivotValuesPositionBarItem1 As DevExpress.DashboardWin.Bars.PivotValuesPositionBarItem
    Friend WithEvents PivotValuesPositionColumnsBarItem1 As DevExpress.DashboardWin.Bars.PivotValuesPositionColumnsBarItem
    Friend WithEvents PivotValuesPositionRowsBarItem1 As DevExpress.DashboardWin.Bars.PivotValuesPositionRowsBarItem
    Friend WithEvents PivotResetLayoutOptionsBarItem1 As DevExpress.DashboardWin.Bars.PivotResetLayoutOptionsBarItem
    Friend WithEvents GridToolsBar1 As DevExpress.DashboardWin.Bars.GridToolsBar
    Friend WithEvents MasterFilterBarItem1 As DevExpress.DashboardWin.Bars.MasterFilterBarItem
    Friend WithEvents MultipleValuesMasterFilterBarItem1 As DevExpress.DashboardWin.Bars.MultipleValuesMasterFilterBarItem
    Friend WithEvents DrillDownBarItem1 As DevExpress.DashboardWin.Bars.DrillDownBarItem
    Friend WithEvents CrossDataSourceFilteringBarItem1 As DevExpress.DashboardWin.Bars.CrossDataSourceFilteringBarItem
    Friend WithEvents GridHorizontalLinesBarItem1 As DevExpress.DashboardWin.Bars.GridHorizontalLinesBarItem
    Friend WithEvents GridVerticalLinesBarItem1 As DevExpress.DashboardWin.Bars.GridVerticalLinesBarItem
    Friend WithEvents GridBandedRowsBarItem1 As DevExpress.DashboardWin.Bars.GridBandedRowsBarItem
    Friend WithEvents GridMergeCellsBarItem1 As DevExpress.DashboardWin.Bars.GridMergeCellsBarItem
    Friend WithEvents GridColumnHeadersBarItem1 As DevExpress.DashboardWin.Bars.GridColumnHeadersBarItem
    Friend WithEvents GridWordWrapBarItem1 As DevExpress.DashboardWin.Bars.GridWordWrapBarItem
    Friend WithEvents GridAutoFitToContentsColumnWidthModeBarItem1 As DevExpress.DashboardWin.Bars.GridAutoFitToContentsColumnWidthModeBarItem

End Class
End Namespace
