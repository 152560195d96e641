Namespace allaNia
Partial Public Class Dashboard
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'TableDrawBordersBar1
        '
        Me.TableDrawBordersBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBorderLineStyleItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBorderLineWeightItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBorderColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableBordersItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeTableCellsShadingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowBorderShadingFormItem1)})
        Me.TableDrawBordersBar1.Visible = False
        '
        'ChangeTableBorderLineStyleItem1
        '
        Me.ChangeTableBorderLineStyleItem1.Edit = Me.RepositoryItemBorderLineStyle1
        Me.ChangeTableBorderLineStyleItem1.EditWidth = 130
        Me.ChangeTableBorderLineStyleItem1.Enabled = False
        Me.ChangeTableBorderLineStyleItem1.Id = 329
        Me.ChangeTableBorderLineStyleItem1.Name = "ChangeTableBorderLineStyleItem1"
        '
        'RepositoryItemBorderLineStyle1
        '
        Me.RepositoryItemBorderLineStyle1.AutoHeight = False
        Me.RepositoryItemBorderLineStyle1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineStyle1.Control = Nothing
        Me.RepositoryItemBorderLineStyle1.Name = "RepositoryItemBorderLineStyle1"
        '
        'ChangeTableBorderLineWeightItem1
        '
        Me.ChangeTableBorderLineWeightItem1.Edit = Me.RepositoryItemBorderLineWeight1
        Me.ChangeTableBorderLineWeightItem1.EditWidth = 130
        Me.ChangeTableBorderLineWeightItem1.Enabled = False
        Me.ChangeTableBorderLineWeightItem1.Id = 330
        Me.ChangeTableBorderLineWeightItem1.Name = "ChangeTableBorderLineWeightItem1"
        '
        'RepositoryItemBorderLineWeight1
        '
        Me.RepositoryItemBorderLineWeight1.AutoHeight = False
        Me.RepositoryItemBorderLineWeight1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineWeight1.Control = Nothing
        Me.RepositoryItemBorderLineWeight1.Name = "RepositoryItemBorderLineWeight1"
        '
        'ChangeTableBorderColorItem1
        '
        Me.ChangeTableBorderColorItem1.Enabled = False
        Me.ChangeTableBorderColorItem1.Id = 331
        Me.ChangeTableBorderColorItem1.Name = "ChangeTableBorderColorItem1"
        '
        'ChangeTableBordersItem1
        '
        Me.ChangeTableBordersItem1.Enabled = False
        Me.ChangeTableBordersItem1.Id = 332
        Me.ChangeTableBordersItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsLeftBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsRightBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ResetTableCellsAllBordersItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsAllBordersItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsOutsideBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideHorizontalBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideVerticalBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleShowTableGridLinesItem1)})
        Me.ChangeTableBordersItem1.Name = "ChangeTableBordersItem1"
        '
        'ToggleTableCellsBottomBorderItem1
        '
        Me.ToggleTableCellsBottomBorderItem1.Enabled = False
        Me.ToggleTableCellsBottomBorderItem1.Id = 333
        Me.ToggleTableCellsBottomBorderItem1.Name = "ToggleTableCellsBottomBorderItem1"
        '
        'ToggleTableCellsTopBorderItem1
        '
        Me.ToggleTableCellsTopBorderItem1.Enabled = False
        Me.ToggleTableCellsTopBorderItem1.Id = 334
        Me.ToggleTableCellsTopBorderItem1.Name = "ToggleTableCellsTopBorderItem1"
        '
        'ToggleTableCellsLeftBorderItem1
        '
        Me.ToggleTableCellsLeftBorderItem1.Enabled = False
        Me.ToggleTableCellsLeftBorderItem1.Id = 335
        Me.ToggleTableCellsLeftBorderItem1.Name = "ToggleTableCellsLeftBorderItem1"
        '
        'ToggleTableCellsRightBorderItem1
        '
        Me.ToggleTableCellsRightBorderItem1.Enabled = False
        Me.ToggleTableCellsRightBorderItem1.Id = 336
        Me.ToggleTableCellsRightBorderItem1.Name = "ToggleTableCellsRightBorderItem1"
        '
        'ResetTableCellsAllBordersItem1
        '
        Me.ResetTableCellsAllBordersItem1.Enabled = False
        Me.ResetTableCellsAllBordersItem1.Id = 337
        Me.ResetTableCellsAllBordersItem1.Name = "ResetTableCellsAllBordersItem1"
        '
        'ToggleTableCellsAllBordersItem1
        '
        Me.ToggleTableCellsAllBordersItem1.Enabled = False
        Me.ToggleTableCellsAllBordersItem1.Id = 338
        Me.ToggleTableCellsAllBordersItem1.Name = "ToggleTableCellsAllBordersItem1"
        '
        'ToggleTableCellsOutsideBorderItem1
        '
        Me.ToggleTableCellsOutsideBorderItem1.Enabled = False
        Me.ToggleTableCellsOutsideBorderItem1.Id = 339
        Me.ToggleTableCellsOutsideBorderItem1.Name = "ToggleTableCellsOutsideBorderItem1"
        '
        'ToggleTableCellsInsideBorderItem1
        '
        Me.ToggleTableCellsInsideBorderItem1.Enabled = False
        Me.ToggleTableCellsInsideBorderItem1.Id = 340
        Me.ToggleTableCellsInsideBorderItem1.Name = "ToggleTableCellsInsideBorderItem1"
        '
        'ToggleTableCellsInsideHorizontalBorderItem1
        '
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Enabled = False
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Id = 341
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Name = "ToggleTableCellsInsideHorizontalBorderItem1"
        '
        'ToggleTableCellsInsideVerticalBorderItem1
        '
        Me.ToggleTableCellsInsideVerticalBorderItem1.Enabled = False
        Me.ToggleTableCellsInsideVerticalBorderItem1.Id = 342
        Me.ToggleTableCellsInsideVerticalBorderItem1.Name = "ToggleTableCellsInsideVerticalBorderItem1"
        '
        'ToggleShowTableGridLinesItem1
        '
        Me.ToggleShowTableGridLinesItem1.Enabled = False
        Me.ToggleShowTableGridLinesItem1.Id = 343
        Me.ToggleShowTableGridLinesItem1.Name = "ToggleShowTableGridLinesItem1"
        '
        'ChangeTableCellsShadingItem1
        '
        Me.ChangeTableCellsShadingItem1.Enabled = False
        Me.ChangeTableCellsShadingItem1.Id = 344
        Me.ChangeTableCellsShadingItem1.Name = "ChangeTableCellsShadingItem1"
        '
        'ShowBorderShadingFormItem1
        '
        Me.ShowBorderShadingFormItem1.Enabled = False
        Me.ShowBorderShadingFormItem1.Id = 345
        Me.ShowBorderShadingFormItem1.Name = "ShowBorderShadingFormItem1"
        '
        'TableTableBar1
        '
        Me.TableTableBar1.Control = Nothing
        Me.TableTableBar1.DockCol = 7
        Me.TableTableBar1.DockRow = 2
        Me.TableTableBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableTableBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableElementsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleShowTableGridLinesItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowTablePropertiesFormItem1)})
        Me.TableTableBar1.Visible = False
        '
        'SelectTableElementsItem1
        '
        Me.SelectTableElementsItem1.Enabled = False
        Me.SelectTableElementsItem1.Id = 346
        Me.SelectTableElementsItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableCellItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableColumnItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableRowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableItem1)})
        Me.SelectTableElementsItem1.Name = "SelectTableElementsItem1"
        '
        'SelectTableCellItem1
        '
        Me.SelectTableCellItem1.Enabled = False
        Me.SelectTableCellItem1.Id = 347
        Me.SelectTableCellItem1.Name = "SelectTableCellItem1"
        '
        'SelectTableColumnItem1
        '
        Me.SelectTableColumnItem1.Enabled = False
        Me.SelectTableColumnItem1.Id = 348
        Me.SelectTableColumnItem1.Name = "SelectTableColumnItem1"
        '
        'SelectTableRowItem1
        '
        Me.SelectTableRowItem1.Enabled = False
        Me.SelectTableRowItem1.Id = 349
        Me.SelectTableRowItem1.Name = "SelectTableRowItem1"
        '
        'SelectTableItem1
        '
        Me.SelectTableItem1.Enabled = False
        Me.SelectTableItem1.Id = 350
        Me.SelectTableItem1.Name = "SelectTableItem1"
        '
        'ShowTablePropertiesFormItem1
        '
        Me.ShowTablePropertiesFormItem1.Enabled = False
        Me.ShowTablePropertiesFormItem1.Id = 351
        Me.ShowTablePropertiesFormItem1.Name = "ShowTablePropertiesFormItem1"
        '
        'TableRowsAndColumnsBar1
        '
        Me.TableRowsAndColumnsBar1.Control = Nothing
        Me.TableRowsAndColumnsBar1.DockCol = 8
        Me.TableRowsAndColumnsBar1.DockRow = 2
        Me.TableRowsAndColumnsBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableRowsAndColumnsBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableElementsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableRowAboveItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableRowBelowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableColumnToLeftItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTableColumnToRightItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowInsertTableCellsFormItem1)})
        Me.TableRowsAndColumnsBar1.Visible = False
        '
        'DeleteTableElementsItem1
        '
        Me.DeleteTableElementsItem1.Enabled = False
        Me.DeleteTableElementsItem1.Id = 352
        Me.DeleteTableElementsItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ShowDeleteTableCellsFormItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableColumnsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableRowsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableItem1)})
        Me.DeleteTableElementsItem1.Name = "DeleteTableElementsItem1"
        '
        'ShowDeleteTableCellsFormItem1
        '
        Me.ShowDeleteTableCellsFormItem1.Enabled = False
        Me.ShowDeleteTableCellsFormItem1.Id = 353
        Me.ShowDeleteTableCellsFormItem1.Name = "ShowDeleteTableCellsFormItem1"
        '
        'DeleteTableColumnsItem1
        '
        Me.DeleteTableColumnsItem1.Enabled = False
        Me.DeleteTableColumnsItem1.Id = 354
        Me.DeleteTableColumnsItem1.Name = "DeleteTableColumnsItem1"
        '
        'DeleteTableRowsItem1
        '
        Me.DeleteTableRowsItem1.Enabled = False
        Me.DeleteTableRowsItem1.Id = 355
        Me.DeleteTableRowsItem1.Name = "DeleteTableRowsItem1"
        '
        'DeleteTableItem1
        '
        Me.DeleteTableItem1.Enabled = False
        Me.DeleteTableItem1.Id = 356
        Me.DeleteTableItem1.Name = "DeleteTableItem1"
        '
        'InsertTableRowAboveItem1
        '
        Me.InsertTableRowAboveItem1.Enabled = False
        Me.InsertTableRowAboveItem1.Id = 357
        Me.InsertTableRowAboveItem1.Name = "InsertTableRowAboveItem1"
        '
        'InsertTableRowBelowItem1
        '
        Me.InsertTableRowBelowItem1.Enabled = False
        Me.InsertTableRowBelowItem1.Id = 358
        Me.InsertTableRowBelowItem1.Name = "InsertTableRowBelowItem1"
        '
        'InsertTableColumnToLeftItem1
        '
        Me.InsertTableColumnToLeftItem1.Enabled = False
        Me.InsertTableColumnToLeftItem1.Id = 359
        Me.InsertTableColumnToLeftItem1.Name = "InsertTableColumnToLeftItem1"
        '
        'InsertTableColumnToRightItem1
        '
        Me.InsertTableColumnToRightItem1.Enabled = False
        Me.InsertTableColumnToRightItem1.Id = 360
        Me.InsertTableColumnToRightItem1.Name = "InsertTableColumnToRightItem1"
        '
        'ShowInsertTableCellsFormItem1
        '
        Me.ShowInsertTableCellsFormItem1.Enabled = False
        Me.ShowInsertTableCellsFormItem1.Id = 361
        Me.ShowInsertTableCellsFormItem1.Name = "ShowInsertTableCellsFormItem1"
        '
        'TableMergeBar1
        '
        Me.TableMergeBar1.Control = Nothing
        Me.TableMergeBar1.DockCol = 9
        Me.TableMergeBar1.DockRow = 2
        Me.TableMergeBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableMergeBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.MergeTableCellsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowSplitTableCellsForm1), New DevExpress.XtraBars.LinkPersistInfo(Me.SplitTableItem1)})
        Me.TableMergeBar1.Visible = False
        '
        'MergeTableCellsItem1
        '
        Me.MergeTableCellsItem1.Enabled = False
        Me.MergeTableCellsItem1.Id = 362
        Me.MergeTableCellsItem1.Name = "MergeTableCellsItem1"
        '
        'ShowSplitTableCellsForm1
        '
        Me.ShowSplitTableCellsForm1.Enabled = False
        Me.ShowSplitTableCellsForm1.Id = 363
        Me.ShowSplitTableCellsForm1.Name = "ShowSplitTableCellsForm1"
        '
        'SplitTableItem1
        '
        Me.SplitTableItem1.Enabled = False
        Me.SplitTableItem1.Id = 364
        Me.SplitTableItem1.Name = "SplitTableItem1"
        '
        'TableCellSizeBar1
        '
        Me.TableCellSizeBar1.Control = Nothing
        Me.TableCellSizeBar1.DockCol = 10
        Me.TableCellSizeBar1.DockRow = 2
        Me.TableCellSizeBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableCellSizeBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitItem1)})
        Me.TableCellSizeBar1.Visible = False
        '
        'ToggleTableAutoFitItem1
        '
        Me.ToggleTableAutoFitItem1.Enabled = False
        Me.ToggleTableAutoFitItem1.Id = 365
        Me.ToggleTableAutoFitItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitContentsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitWindowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableFixedColumnWidthItem1)})
        Me.ToggleTableAutoFitItem1.Name = "ToggleTableAutoFitItem1"
        '
        'ToggleTableAutoFitContentsItem1
        '
        Me.ToggleTableAutoFitContentsItem1.Enabled = False
        Me.ToggleTableAutoFitContentsItem1.Id = 366
        Me.ToggleTableAutoFitContentsItem1.Name = "ToggleTableAutoFitContentsItem1"
        '
        'ToggleTableAutoFitWindowItem1
        '
        Me.ToggleTableAutoFitWindowItem1.Enabled = False
        Me.ToggleTableAutoFitWindowItem1.Id = 367
        Me.ToggleTableAutoFitWindowItem1.Name = "ToggleTableAutoFitWindowItem1"
        '
        'ToggleTableFixedColumnWidthItem1
        '
        Me.ToggleTableFixedColumnWidthItem1.Enabled = False
        Me.ToggleTableFixedColumnWidthItem1.Id = 368
        Me.ToggleTableFixedColumnWidthItem1.Name = "ToggleTableFixedColumnWidthItem1"
        '
        'TableAlignmentBar1
        '
        Me.TableAlignmentBar1.Control = Nothing
        Me.TableAlignmentBar1.DockCol = 11
        Me.TableAlignmentBar1.DockRow = 2
        Me.TableAlignmentBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.TableAlignmentBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsMiddleLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsMiddleCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsMiddleRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowTableOptionsFormItem1)})
        Me.TableAlignmentBar1.Visible = False
        '
        'ToggleTableCellsTopLeftAlignmentItem1
        '
        Me.ToggleTableCellsTopLeftAlignmentItem1.Enabled = False
        Me.ToggleTableCellsTopLeftAlignmentItem1.Id = 369
        Me.ToggleTableCellsTopLeftAlignmentItem1.Name = "ToggleTableCellsTopLeftAlignmentItem1"
        '
        'ToggleTableCellsMiddleLeftAlignmentItem1
        '
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Enabled = False
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Id = 370
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Name = "ToggleTableCellsMiddleLeftAlignmentItem1"
        '
        'ToggleTableCellsBottomLeftAlignmentItem1
        '
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Enabled = False
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Id = 371
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Name = "ToggleTableCellsBottomLeftAlignmentItem1"
        '
        'ToggleTableCellsTopCenterAlignmentItem1
        '
        Me.ToggleTableCellsTopCenterAlignmentItem1.Enabled = False
        Me.ToggleTableCellsTopCenterAlignmentItem1.Id = 372
        Me.ToggleTableCellsTopCenterAlignmentItem1.Name = "ToggleTableCellsTopCenterAlignmentItem1"
        '
        'ToggleTableCellsMiddleCenterAlignmentItem1
        '
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Enabled = False
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Id = 373
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Name = "ToggleTableCellsMiddleCenterAlignmentItem1"
        '
        'ToggleTableCellsBottomCenterAlignmentItem1
        '
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Enabled = False
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Id = 374
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Name = "ToggleTableCellsBottomCenterAlignmentItem1"
        '
        'ToggleTableCellsTopRightAlignmentItem1
        '
        Me.ToggleTableCellsTopRightAlignmentItem1.Enabled = False
        Me.ToggleTableCellsTopRightAlignmentItem1.Id = 375
        Me.ToggleTableCellsTopRightAlignmentItem1.Name = "ToggleTableCellsTopRightAlignmentItem1"
        '
        'ToggleTableCellsMiddleRightAlignmentItem1
        '
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Enabled = False
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Id = 376
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Name = "ToggleTableCellsMiddleRightAlignmentItem1"
        '
        'ToggleTableCellsBottomRightAlignmentItem1
        '
        Me.ToggleTableCellsBottomRightAlignmentItem1.Enabled = False
        Me.ToggleTableCellsBottomRightAlignmentItem1.Id = 377
        Me.ToggleTableCellsBottomRightAlignmentItem1.Name = "ToggleTableCellsBottomRightAlignmentItem1"
        '
        'ShowTableOptionsFormItem1
        '
        Me.ShowTableOptionsFormItem1.Enabled = False
        Me.ShowTableOptionsFormItem1.Id = 378
        Me.ShowTableOptionsFormItem1.Name = "ShowTableOptionsFormItem1"
        '
        'FloatingPictureShapeStylesBar1
        '
        Me.FloatingPictureShapeStylesBar1.Control = Nothing
        Me.FloatingPictureShapeStylesBar1.DockCol = 12
        Me.FloatingPictureShapeStylesBar1.DockRow = 2
        Me.FloatingPictureShapeStylesBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.FloatingPictureShapeStylesBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFloatingObjectFillColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFloatingObjectOutlineColorItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFloatingObjectOutlineWeightItem1)})
        Me.FloatingPictureShapeStylesBar1.Visible = False
        '
        'ChangeFloatingObjectFillColorItem1
        '
        Me.ChangeFloatingObjectFillColorItem1.Enabled = False
        Me.ChangeFloatingObjectFillColorItem1.Id = 379
        Me.ChangeFloatingObjectFillColorItem1.Name = "ChangeFloatingObjectFillColorItem1"
        '
        'ChangeFloatingObjectOutlineColorItem1
        '
        Me.ChangeFloatingObjectOutlineColorItem1.Enabled = False
        Me.ChangeFloatingObjectOutlineColorItem1.Id = 380
        Me.ChangeFloatingObjectOutlineColorItem1.Name = "ChangeFloatingObjectOutlineColorItem1"
        '
        'ChangeFloatingObjectOutlineWeightItem1
        '
        Me.ChangeFloatingObjectOutlineWeightItem1.Edit = Me.RepositoryItemFloatingObjectOutlineWeight1
        Me.ChangeFloatingObjectOutlineWeightItem1.Enabled = False
        Me.ChangeFloatingObjectOutlineWeightItem1.Id = 381
        Me.ChangeFloatingObjectOutlineWeightItem1.Name = "ChangeFloatingObjectOutlineWeightItem1"
        '
        'RepositoryItemFloatingObjectOutlineWeight1
        '
        Me.RepositoryItemFloatingObjectOutlineWeight1.AutoHeight = False
        Me.RepositoryItemFloatingObjectOutlineWeight1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFloatingObjectOutlineWeight1.Control = Nothing
        Me.RepositoryItemFloatingObjectOutlineWeight1.Name = "RepositoryItemFloatingObjectOutlineWeight1"
        '
        'FloatingPictureArrangeBar1
        '
        Me.FloatingPictureArrangeBar1.Control = Nothing
        Me.FloatingPictureArrangeBar1.DockCol = 13
        Me.FloatingPictureArrangeBar1.DockRow = 2
        Me.FloatingPictureArrangeBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.FloatingPictureArrangeBar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFloatingObjectTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ChangeFloatingObjectAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectBringForwardSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectSendBackwardSubItem1)})
        Me.FloatingPictureArrangeBar1.Visible = False
        '
        'ChangeFloatingObjectTextWrapTypeItem1
        '
        Me.ChangeFloatingObjectTextWrapTypeItem1.Enabled = False
        Me.ChangeFloatingObjectTextWrapTypeItem1.Id = 382
        Me.ChangeFloatingObjectTextWrapTypeItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectSquareTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTightTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectThroughTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBehindTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectInFrontOfTextWrapTypeItem1)})
        Me.ChangeFloatingObjectTextWrapTypeItem1.Name = "ChangeFloatingObjectTextWrapTypeItem1"
        '
        'SetFloatingObjectSquareTextWrapTypeItem1
        '
        Me.SetFloatingObjectSquareTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectSquareTextWrapTypeItem1.Id = 383
        Me.SetFloatingObjectSquareTextWrapTypeItem1.Name = "SetFloatingObjectSquareTextWrapTypeItem1"
        '
        'SetFloatingObjectTightTextWrapTypeItem1
        '
        Me.SetFloatingObjectTightTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectTightTextWrapTypeItem1.Id = 384
        Me.SetFloatingObjectTightTextWrapTypeItem1.Name = "SetFloatingObjectTightTextWrapTypeItem1"
        '
        'SetFloatingObjectThroughTextWrapTypeItem1
        '
        Me.SetFloatingObjectThroughTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectThroughTextWrapTypeItem1.Id = 385
        Me.SetFloatingObjectThroughTextWrapTypeItem1.Name = "SetFloatingObjectThroughTextWrapTypeItem1"
        '
        'SetFloatingObjectTopAndBottomTextWrapTypeItem1
        '
        Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1.Id = 386
        Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1.Name = "SetFloatingObjectTopAndBottomTextWrapTypeItem1"
        '
        'SetFloatingObjectBehindTextWrapTypeItem1
        '
        Me.SetFloatingObjectBehindTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectBehindTextWrapTypeItem1.Id = 387
        Me.SetFloatingObjectBehindTextWrapTypeItem1.Name = "SetFloatingObjectBehindTextWrapTypeItem1"
        '
        'SetFloatingObjectInFrontOfTextWrapTypeItem1
        '
        Me.SetFloatingObjectInFrontOfTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectInFrontOfTextWrapTypeItem1.Id = 388
        Me.SetFloatingObjectInFrontOfTextWrapTypeItem1.Name = "SetFloatingObjectInFrontOfTextWrapTypeItem1"
        '
        'ChangeFloatingObjectAlignmentItem1
        '
        Me.ChangeFloatingObjectAlignmentItem1.Enabled = False
        Me.ChangeFloatingObjectAlignmentItem1.Id = 389
        Me.ChangeFloatingObjectAlignmentItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectMiddleLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectMiddleCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectMiddleRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBottomLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBottomCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBottomRightAlignmentItem1)})
        Me.ChangeFloatingObjectAlignmentItem1.Name = "ChangeFloatingObjectAlignmentItem1"
        '
        'SetFloatingObjectTopLeftAlignmentItem1
        '
        Me.SetFloatingObjectTopLeftAlignmentItem1.Enabled = False
        Me.SetFloatingObjectTopLeftAlignmentItem1.Id = 390
        Me.SetFloatingObjectTopLeftAlignmentItem1.Name = "SetFloatingObjectTopLeftAlignmentItem1"
        '
        'SetFloatingObjectTopCenterAlignmentItem1
        '
        Me.SetFloatingObjectTopCenterAlignmentItem1.Enabled = False
        Me.SetFloatingObjectTopCenterAlignmentItem1.Id = 391
        Me.SetFloatingObjectTopCenterAlignmentItem1.Name = "SetFloatingObjectTopCenterAlignmentItem1"
        '
        'SetFloatingObjectTopRightAlignmentItem1
        '
        Me.SetFloatingObjectTopRightAlignmentItem1.Enabled = False
        Me.SetFloatingObjectTopRightAlignmentItem1.Id = 392
        Me.SetFloatingObjectTopRightAlignmentItem1.Name = "SetFloatingObjectTopRightAlignmentItem1"
        '
        'SetFloatingObjectMiddleLeftAlignmentItem1
        '
        Me.SetFloatingObjectMiddleLeftAlignmentItem1.Enabled = False
        Me.SetFloatingObjectMiddleLeftAlignmentItem1.Id = 393
        Me.SetFloatingObjectMiddleLeftAlignmentItem1.Name = "SetFloatingObjectMiddleLeftAlignmentItem1"
        '
        'SetFloatingObjectMiddleCenterAlignmentItem1
        '
        Me.SetFloatingObjectMiddleCenterAlignmentItem1.Enabled = False
        Me.SetFloatingObjectMiddleCenterAlignmentItem1.Id = 394
        Me.SetFloatingObjectMiddleCenterAlignmentItem1.Name = "SetFloatingObjectMiddleCenterAlignmentItem1"
        '
        'SetFloatingObjectMiddleRightAlignmentItem1
        '
        Me.SetFloatingObjectMiddleRightAlignmentItem1.Enabled = False
        Me.SetFloatingObjectMiddleRightAlignmentItem1.Id = 395
        Me.SetFloatingObjectMiddleRightAlignmentItem1.Name = "SetFloatingObjectMiddleRightAlignmentItem1"
        '
        'SetFloatingObjectBottomLeftAlignmentItem1
        '
        Me.SetFloatingObjectBottomLeftAlignmentItem1.Enabled = False
        Me.SetFloatingObjectBottomLeftAlignmentItem1.Id = 396
        Me.SetFloatingObjectBottomLeftAlignmentItem1.Name = "SetFloatingObjectBottomLeftAlignmentItem1"
        '
        'SetFloatingObjectBottomCenterAlignmentItem1
        '
        Me.SetFloatingObjectBottomCenterAlignmentItem1.Enabled = False
        Me.SetFloatingObjectBottomCenterAlignmentItem1.Id = 397
        Me.SetFloatingObjectBottomCenterAlignmentItem1.Name = "SetFloatingObjectBottomCenterAlignmentItem1"
        '
        'SetFloatingObjectBottomRightAlignmentItem1
        '
        Me.SetFloatingObjectBottomRightAlignmentItem1.Enabled = False
        Me.SetFloatingObjectBottomRightAlignmentItem1.Id = 398
        Me.SetFloatingObjectBottomRightAlignmentItem1.Name = "SetFloatingObjectBottomRightAlignmentItem1"
        '
        'FloatingObjectBringForwardSubItem1
        '
        Me.FloatingObjectBringForwardSubItem1.Enabled = False
        Me.FloatingObjectBringForwardSubItem1.Id = 399
        Me.FloatingObjectBringForwardSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectBringForwardItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectBringToFrontItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectBringInFrontOfTextItem1)})
        Me.FloatingObjectBringForwardSubItem1.Name = "FloatingObjectBringForwardSubItem1"
        '
        'FloatingObjectBringForwardItem1
        '
        Me.FloatingObjectBringForwardItem1.Enabled = False
        Me.FloatingObjectBringForwardItem1.Id = 400
        Me.FloatingObjectBringForwardItem1.Name = "FloatingObjectBringForwardItem1"
        '
        'FloatingObjectBringToFrontItem1
        '
        Me.FloatingObjectBringToFrontItem1.Enabled = False
        Me.FloatingObjectBringToFrontItem1.Id = 401
        Me.FloatingObjectBringToFrontItem1.Name = "FloatingObjectBringToFrontItem1"
        '
        'FloatingObjectBringInFrontOfTextItem1
        '
        Me.FloatingObjectBringInFrontOfTextItem1.Enabled = False
        Me.FloatingObjectBringInFrontOfTextItem1.Id = 402
        Me.FloatingObjectBringInFrontOfTextItem1.Name = "FloatingObjectBringInFrontOfTextItem1"
        '
        'FloatingObjectSendBackwardSubItem1
        '
        Me.FloatingObjectSendBackwardSubItem1.Enabled = False
        Me.FloatingObjectSendBackwardSubItem1.Id = 403
        Me.FloatingObjectSendBackwardSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectSendBackwardItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectSendToBackItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectSendBehindTextItem1)})
        Me.FloatingObjectSendBackwardSubItem1.Name = "FloatingObjectSendBackwardSubItem1"
        '
        'FloatingObjectSendBackwardItem1
        '
        Me.FloatingObjectSendBackwardItem1.Enabled = False
        Me.FloatingObjectSendBackwardItem1.Id = 404
        Me.FloatingObjectSendBackwardItem1.Name = "FloatingObjectSendBackwardItem1"
        '
        'FloatingObjectSendToBackItem1
        '
        Me.FloatingObjectSendToBackItem1.Enabled = False
        Me.FloatingObjectSendToBackItem1.Id = 405
        Me.FloatingObjectSendToBackItem1.Name = "FloatingObjectSendToBackItem1"
        '
        'FloatingObjectSendBehindTextItem1
        '
        Me.FloatingObjectSendBehindTextItem1.Enabled = False
        Me.FloatingObjectSendBehindTextItem1.Id = 406
        Me.FloatingObjectSendBehindTextItem1.Name = "FloatingObjectSendBehindTextItem1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(852, 89)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 393)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(852, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 89)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 304)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(852, 89)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 304)
        '
        'DashboardPopupMenu1
        '
        Me.DashboardPopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ShowItemCaptionBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DuplicateItemBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteItemBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertDashboardItemTypeBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.RemoveDataItemsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TransposeItemBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.EditRulesBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.EditItemNamesBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteGroupBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.EditFilterBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ClearFilterBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.UpdateDataBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.MapLoadBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.MapImportBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapDefaultShapefileBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.MapFullExtentBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ImageLoadBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.ImageImportBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.TextBoxEditTextBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.TextBoxInsertFieldBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.RangeFilterEditDateTimePeriodsBarItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotResetLayoutOptionsBarItem1, True)})
        Me.DashboardPopupMenu1.Manager = Me.BarManager1
        Me.DashboardPopupMenu1.Name = "DashboardPopupMenu1"
        '
        'DashboardBarController1
        '
        Me.DashboardBarController1.BarItems.Add(Me.FileNewBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.FileOpenBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.FileSaveBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.FileSaveAsBarItem1)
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
    End Sub

End Class
End Namespace
