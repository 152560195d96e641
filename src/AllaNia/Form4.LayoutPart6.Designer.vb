Imports DevExpress.XtraEditors.Controls

Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Me.DecreaseIndentItem1.Enabled = False
        Me.DecreaseIndentItem1.Id = 302
        Me.DecreaseIndentItem1.Name = "DecreaseIndentItem1"
        Me.IncreaseIndentItem1.Enabled = False
        Me.IncreaseIndentItem1.Id = 303
        Me.IncreaseIndentItem1.Name = "IncreaseIndentItem1"
        Me.ToggleShowWhitespaceItem1.Enabled = False
        Me.ToggleShowWhitespaceItem1.Id = 308
        Me.ToggleShowWhitespaceItem1.Name = "ToggleShowWhitespaceItem1"
        Me.BarButtonGroup6.Id = 270
        Me.BarButtonGroup6.ItemLinks.Add(Me.ToggleParagraphAlignmentLeftItem1)
        Me.BarButtonGroup6.ItemLinks.Add(Me.ToggleParagraphAlignmentCenterItem1)
        Me.BarButtonGroup6.ItemLinks.Add(Me.ToggleParagraphAlignmentRightItem1)
        Me.BarButtonGroup6.ItemLinks.Add(Me.ToggleParagraphAlignmentJustifyItem1)
        Me.BarButtonGroup6.Name = "BarButtonGroup6"
        Me.BarButtonGroup6.Tag = "{8E89E775-996E-49a0-AADA-DE338E34732E}"
        Me.ToggleParagraphAlignmentLeftItem1.Enabled = False
        Me.ToggleParagraphAlignmentLeftItem1.Id = 304
        Me.ToggleParagraphAlignmentLeftItem1.Name = "ToggleParagraphAlignmentLeftItem1"
        Me.ToggleParagraphAlignmentCenterItem1.Enabled = False
        Me.ToggleParagraphAlignmentCenterItem1.Id = 305
        Me.ToggleParagraphAlignmentCenterItem1.Name = "ToggleParagraphAlignmentCenterItem1"
        Me.ToggleParagraphAlignmentRightItem1.Enabled = False
        Me.ToggleParagraphAlignmentRightItem1.Id = 306
        Me.ToggleParagraphAlignmentRightItem1.Name = "ToggleParagraphAlignmentRightItem1"
        Me.ToggleParagraphAlignmentJustifyItem1.Enabled = False
        Me.ToggleParagraphAlignmentJustifyItem1.Id = 307
        Me.ToggleParagraphAlignmentJustifyItem1.Name = "ToggleParagraphAlignmentJustifyItem1"
        Me.BarButtonGroup7.Id = 271
        Me.BarButtonGroup7.ItemLinks.Add(Me.ChangeParagraphLineSpacingItem1)
        Me.BarButtonGroup7.ItemLinks.Add(Me.ChangeParagraphBackColorItem1)
        Me.BarButtonGroup7.Name = "BarButtonGroup7"
        Me.BarButtonGroup7.Tag = "{9A8DEAD8-3890-4857-A395-EC625FD02217}"
        Me.ChangeParagraphLineSpacingItem1.Enabled = False
        Me.ChangeParagraphLineSpacingItem1.Id = 309
        Me.ChangeParagraphLineSpacingItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetSingleParagraphSpacingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetSesquialteralParagraphSpacingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetDoubleParagraphSpacingItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ShowLineSpacingFormItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.AddSpacingBeforeParagraphItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.RemoveSpacingBeforeParagraphItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.AddSpacingAfterParagraphItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.RemoveSpacingAfterParagraphItem1)})
        Me.ChangeParagraphLineSpacingItem1.Name = "ChangeParagraphLineSpacingItem1"
        Me.SetSingleParagraphSpacingItem1.Enabled = False
        Me.SetSingleParagraphSpacingItem1.Id = 310
        Me.SetSingleParagraphSpacingItem1.Name = "SetSingleParagraphSpacingItem1"
        Me.SetSesquialteralParagraphSpacingItem1.Enabled = False
        Me.SetSesquialteralParagraphSpacingItem1.Id = 311
        Me.SetSesquialteralParagraphSpacingItem1.Name = "SetSesquialteralParagraphSpacingItem1"
        Me.SetDoubleParagraphSpacingItem1.Enabled = False
        Me.SetDoubleParagraphSpacingItem1.Id = 312
        Me.SetDoubleParagraphSpacingItem1.Name = "SetDoubleParagraphSpacingItem1"
        Me.ShowLineSpacingFormItem1.Enabled = False
        Me.ShowLineSpacingFormItem1.Id = 313
        Me.ShowLineSpacingFormItem1.Name = "ShowLineSpacingFormItem1"
        Me.AddSpacingBeforeParagraphItem1.Enabled = False
        Me.AddSpacingBeforeParagraphItem1.Id = 314
        Me.AddSpacingBeforeParagraphItem1.Name = "AddSpacingBeforeParagraphItem1"
        Me.RemoveSpacingBeforeParagraphItem1.Enabled = False
        Me.RemoveSpacingBeforeParagraphItem1.Id = 315
        Me.RemoveSpacingBeforeParagraphItem1.Name = "RemoveSpacingBeforeParagraphItem1"
        Me.AddSpacingAfterParagraphItem1.Enabled = False
        Me.AddSpacingAfterParagraphItem1.Id = 316
        Me.AddSpacingAfterParagraphItem1.Name = "AddSpacingAfterParagraphItem1"
        Me.RemoveSpacingAfterParagraphItem1.Enabled = False
        Me.RemoveSpacingAfterParagraphItem1.Id = 317
        Me.RemoveSpacingAfterParagraphItem1.Name = "RemoveSpacingAfterParagraphItem1"
        Me.ChangeParagraphBackColorItem1.Enabled = False
        Me.ChangeParagraphBackColorItem1.Id = 318
        Me.ChangeParagraphBackColorItem1.Name = "ChangeParagraphBackColorItem1"
        Me.FindItem1.Enabled = False
        Me.FindItem1.Id = 320
        Me.FindItem1.Name = "FindItem1"
        Me.ReplaceItem1.Enabled = False
        Me.ReplaceItem1.Id = 321
        Me.ReplaceItem1.Name = "ReplaceItem1"
        Me.InsertTableItem1.Enabled = False
        Me.InsertTableItem1.Id = 322
        Me.InsertTableItem1.Name = "InsertTableItem1"
        Me.InsertPictureItem1.Enabled = False
        Me.InsertPictureItem1.Id = 323
        Me.InsertPictureItem1.Name = "InsertPictureItem1"
        Me.InsertFloatingPictureItem1.Enabled = False
        Me.InsertFloatingPictureItem1.Id = 324
        Me.InsertFloatingPictureItem1.Name = "InsertFloatingPictureItem1"
        Me.InsertBookmarkItem1.Enabled = False
        Me.InsertBookmarkItem1.Id = 325
        Me.InsertBookmarkItem1.Name = "InsertBookmarkItem1"
        Me.InsertHyperlinkItem1.Enabled = False
        Me.InsertHyperlinkItem1.Id = 326
        Me.InsertHyperlinkItem1.Name = "InsertHyperlinkItem1"
        Me.InsertSymbolItem1.Enabled = False
        Me.InsertSymbolItem1.Id = 327
        Me.InsertSymbolItem1.Name = "InsertSymbolItem1"
        Me.ChangePageColorItem1.Enabled = False
        Me.ChangePageColorItem1.Id = 328
        Me.ChangePageColorItem1.Name = "ChangePageColorItem1"
        Me.ToggleFirstRowItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ToggleFirstRowItem1.Enabled = False
        Me.ToggleFirstRowItem1.Id = 329
        Me.ToggleFirstRowItem1.Name = "ToggleFirstRowItem1"
        Me.ToggleLastRowItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ToggleLastRowItem1.Enabled = False
        Me.ToggleLastRowItem1.Id = 330
        Me.ToggleLastRowItem1.Name = "ToggleLastRowItem1"
        Me.ToggleBandedRowsItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ToggleBandedRowsItem1.Enabled = False
        Me.ToggleBandedRowsItem1.Id = 331
        Me.ToggleBandedRowsItem1.Name = "ToggleBandedRowsItem1"
        Me.ToggleFirstColumnItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ToggleFirstColumnItem1.Enabled = False
        Me.ToggleFirstColumnItem1.Id = 332
        Me.ToggleFirstColumnItem1.Name = "ToggleFirstColumnItem1"
        Me.ToggleLastColumnItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ToggleLastColumnItem1.Enabled = False
        Me.ToggleLastColumnItem1.Id = 333
        Me.ToggleLastColumnItem1.Name = "ToggleLastColumnItem1"
        Me.ToggleBandedColumnsItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ToggleBandedColumnsItem1.Enabled = False
        Me.ToggleBandedColumnsItem1.Id = 334
        Me.ToggleBandedColumnsItem1.Name = "ToggleBandedColumnsItem1"
        Me.GalleryChangeTableStyleItem1.CurrentItem = Nothing
        Me.GalleryChangeTableStyleItem1.DeleteItemLink = Nothing
        Me.GalleryChangeTableStyleItem1.Enabled = False
        Me.GalleryChangeTableStyleItem1.Gallery.ColumnCount = 3
        Me.GalleryChangeTableStyleItem1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1})
        Me.GalleryChangeTableStyleItem1.Gallery.ImageSize = New System.Drawing.Size(65, 46)
        Me.GalleryChangeTableStyleItem1.Id = 335
        Me.GalleryChangeTableStyleItem1.ModifyItemLink = Nothing
        Me.GalleryChangeTableStyleItem1.Name = "GalleryChangeTableStyleItem1"
        Me.GalleryChangeTableStyleItem1.NewItemLink = Nothing
        Me.GalleryChangeTableStyleItem1.PopupGallery = Nothing
        Me.ChangeTableBorderLineStyleItem1.Edit = Me.RepositoryItemBorderLineStyle1
        Me.ChangeTableBorderLineStyleItem1.EditWidth = 130
        Me.ChangeTableBorderLineStyleItem1.Enabled = False
        Me.ChangeTableBorderLineStyleItem1.Id = 336
        Me.ChangeTableBorderLineStyleItem1.Name = "ChangeTableBorderLineStyleItem1"
        Me.RepositoryItemBorderLineStyle1.AutoHeight = False
        Me.RepositoryItemBorderLineStyle1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineStyle1.Control = Nothing
        Me.RepositoryItemBorderLineStyle1.Name = "RepositoryItemBorderLineStyle1"
        Me.ChangeTableBorderLineWeightItem1.Edit = Me.RepositoryItemBorderLineWeight1
        Me.ChangeTableBorderLineWeightItem1.EditWidth = 130
        Me.ChangeTableBorderLineWeightItem1.Enabled = False
        Me.ChangeTableBorderLineWeightItem1.Id = 337
        Me.ChangeTableBorderLineWeightItem1.Name = "ChangeTableBorderLineWeightItem1"
        Me.RepositoryItemBorderLineWeight1.AutoHeight = False
        Me.RepositoryItemBorderLineWeight1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemBorderLineWeight1.Control = Nothing
        Me.RepositoryItemBorderLineWeight1.Name = "RepositoryItemBorderLineWeight1"
        Me.ChangeTableBorderColorItem1.Enabled = False
        Me.ChangeTableBorderColorItem1.Id = 338
        Me.ChangeTableBorderColorItem1.Name = "ChangeTableBorderColorItem1"
        Me.ChangeTableBordersItem1.Enabled = False
        Me.ChangeTableBordersItem1.Id = 339
        Me.ChangeTableBordersItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsBottomBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsTopBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsLeftBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsRightBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ResetTableCellsAllBordersItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsAllBordersItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsOutsideBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideHorizontalBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableCellsInsideVerticalBorderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleShowTableGridLinesItem1)})
        Me.ChangeTableBordersItem1.Name = "ChangeTableBordersItem1"
        Me.ToggleTableCellsBottomBorderItem1.Enabled = False
        Me.ToggleTableCellsBottomBorderItem1.Id = 340
        Me.ToggleTableCellsBottomBorderItem1.Name = "ToggleTableCellsBottomBorderItem1"
        Me.ToggleTableCellsTopBorderItem1.Enabled = False
        Me.ToggleTableCellsTopBorderItem1.Id = 341
        Me.ToggleTableCellsTopBorderItem1.Name = "ToggleTableCellsTopBorderItem1"
        Me.ToggleTableCellsLeftBorderItem1.Enabled = False
        Me.ToggleTableCellsLeftBorderItem1.Id = 342
        Me.ToggleTableCellsLeftBorderItem1.Name = "ToggleTableCellsLeftBorderItem1"
        Me.ToggleTableCellsRightBorderItem1.Enabled = False
        Me.ToggleTableCellsRightBorderItem1.Id = 343
        Me.ToggleTableCellsRightBorderItem1.Name = "ToggleTableCellsRightBorderItem1"
        Me.ResetTableCellsAllBordersItem1.Enabled = False
        Me.ResetTableCellsAllBordersItem1.Id = 344
        Me.ResetTableCellsAllBordersItem1.Name = "ResetTableCellsAllBordersItem1"
        Me.ToggleTableCellsAllBordersItem1.Enabled = False
        Me.ToggleTableCellsAllBordersItem1.Id = 345
        Me.ToggleTableCellsAllBordersItem1.Name = "ToggleTableCellsAllBordersItem1"
        Me.ToggleTableCellsOutsideBorderItem1.Enabled = False
        Me.ToggleTableCellsOutsideBorderItem1.Id = 346
        Me.ToggleTableCellsOutsideBorderItem1.Name = "ToggleTableCellsOutsideBorderItem1"
        Me.ToggleTableCellsInsideBorderItem1.Enabled = False
        Me.ToggleTableCellsInsideBorderItem1.Id = 347
        Me.ToggleTableCellsInsideBorderItem1.Name = "ToggleTableCellsInsideBorderItem1"
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Enabled = False
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Id = 348
        Me.ToggleTableCellsInsideHorizontalBorderItem1.Name = "ToggleTableCellsInsideHorizontalBorderItem1"
        Me.ToggleTableCellsInsideVerticalBorderItem1.Enabled = False
        Me.ToggleTableCellsInsideVerticalBorderItem1.Id = 349
        Me.ToggleTableCellsInsideVerticalBorderItem1.Name = "ToggleTableCellsInsideVerticalBorderItem1"
        Me.ToggleShowTableGridLinesItem1.Enabled = False
        Me.ToggleShowTableGridLinesItem1.Id = 350
        Me.ToggleShowTableGridLinesItem1.Name = "ToggleShowTableGridLinesItem1"
        Me.ChangeTableCellsShadingItem1.Enabled = False
        Me.ChangeTableCellsShadingItem1.Id = 351
        Me.ChangeTableCellsShadingItem1.Name = "ChangeTableCellsShadingItem1"
        Me.SelectTableElementsItem1.Enabled = False
        Me.SelectTableElementsItem1.Id = 352
        Me.SelectTableElementsItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableCellItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableColumnItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableRowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SelectTableItem1)})
        Me.SelectTableElementsItem1.Name = "SelectTableElementsItem1"
        Me.SelectTableCellItem1.Enabled = False
        Me.SelectTableCellItem1.Id = 353
        Me.SelectTableCellItem1.Name = "SelectTableCellItem1"
        Me.SelectTableColumnItem1.Enabled = False
        Me.SelectTableColumnItem1.Id = 354
        Me.SelectTableColumnItem1.Name = "SelectTableColumnItem1"
        Me.SelectTableRowItem1.Enabled = False
        Me.SelectTableRowItem1.Id = 355
        Me.SelectTableRowItem1.Name = "SelectTableRowItem1"
        Me.SelectTableItem1.Enabled = False
        Me.SelectTableItem1.Id = 356
        Me.SelectTableItem1.Name = "SelectTableItem1"
        Me.ShowTablePropertiesFormItem1.Enabled = False
        Me.ShowTablePropertiesFormItem1.Id = 357
        Me.ShowTablePropertiesFormItem1.Name = "ShowTablePropertiesFormItem1"
        Me.DeleteTableElementsItem1.Enabled = False
        Me.DeleteTableElementsItem1.Id = 358
        Me.DeleteTableElementsItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ShowDeleteTableCellsFormItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableColumnsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableRowsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.DeleteTableItem1)})
        Me.DeleteTableElementsItem1.Name = "DeleteTableElementsItem1"
        Me.ShowDeleteTableCellsFormItem1.Enabled = False
        Me.ShowDeleteTableCellsFormItem1.Id = 359
        Me.ShowDeleteTableCellsFormItem1.Name = "ShowDeleteTableCellsFormItem1"
        Me.DeleteTableColumnsItem1.Enabled = False
        Me.DeleteTableColumnsItem1.Id = 360
        Me.DeleteTableColumnsItem1.Name = "DeleteTableColumnsItem1"
        Me.DeleteTableRowsItem1.Enabled = False
        Me.DeleteTableRowsItem1.Id = 361
        Me.DeleteTableRowsItem1.Name = "DeleteTableRowsItem1"
        Me.DeleteTableItem1.Enabled = False
        Me.DeleteTableItem1.Id = 362
        Me.DeleteTableItem1.Name = "DeleteTableItem1"
        Me.InsertTableRowAboveItem1.Enabled = False
        Me.InsertTableRowAboveItem1.Id = 363
        Me.InsertTableRowAboveItem1.Name = "InsertTableRowAboveItem1"
        Me.InsertTableRowBelowItem1.Enabled = False
        Me.InsertTableRowBelowItem1.Id = 364
        Me.InsertTableRowBelowItem1.Name = "InsertTableRowBelowItem1"
        Me.InsertTableColumnToLeftItem1.Enabled = False
        Me.InsertTableColumnToLeftItem1.Id = 365
        Me.InsertTableColumnToLeftItem1.Name = "InsertTableColumnToLeftItem1"
        Me.InsertTableColumnToRightItem1.Enabled = False
        Me.InsertTableColumnToRightItem1.Id = 366
        Me.InsertTableColumnToRightItem1.Name = "InsertTableColumnToRightItem1"
        Me.MergeTableCellsItem1.Enabled = False
        Me.MergeTableCellsItem1.Id = 367
        Me.MergeTableCellsItem1.Name = "MergeTableCellsItem1"
        Me.ShowSplitTableCellsForm1.Enabled = False
        Me.ShowSplitTableCellsForm1.Id = 368
        Me.ShowSplitTableCellsForm1.Name = "ShowSplitTableCellsForm1"
        Me.SplitTableItem1.Enabled = False
        Me.SplitTableItem1.Id = 369
        Me.SplitTableItem1.Name = "SplitTableItem1"
        Me.ToggleTableAutoFitItem1.Enabled = False
        Me.ToggleTableAutoFitItem1.Id = 370
        Me.ToggleTableAutoFitItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitContentsItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableAutoFitWindowItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ToggleTableFixedColumnWidthItem1)})
        Me.ToggleTableAutoFitItem1.Name = "ToggleTableAutoFitItem1"
        Me.ToggleTableAutoFitContentsItem1.Enabled = False
        Me.ToggleTableAutoFitContentsItem1.Id = 371
        Me.ToggleTableAutoFitContentsItem1.Name = "ToggleTableAutoFitContentsItem1"
        Me.ToggleTableAutoFitWindowItem1.Enabled = False
        Me.ToggleTableAutoFitWindowItem1.Id = 372
        Me.ToggleTableAutoFitWindowItem1.Name = "ToggleTableAutoFitWindowItem1"
        Me.ToggleTableFixedColumnWidthItem1.Enabled = False
        Me.ToggleTableFixedColumnWidthItem1.Id = 373
        Me.ToggleTableFixedColumnWidthItem1.Name = "ToggleTableFixedColumnWidthItem1"
        Me.ToggleTableCellsTopLeftAlignmentItem1.Enabled = False
        Me.ToggleTableCellsTopLeftAlignmentItem1.Id = 374
        Me.ToggleTableCellsTopLeftAlignmentItem1.Name = "ToggleTableCellsTopLeftAlignmentItem1"
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Enabled = False
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Id = 375
        Me.ToggleTableCellsMiddleLeftAlignmentItem1.Name = "ToggleTableCellsMiddleLeftAlignmentItem1"
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Enabled = False
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Id = 376
        Me.ToggleTableCellsBottomLeftAlignmentItem1.Name = "ToggleTableCellsBottomLeftAlignmentItem1"
        Me.ToggleTableCellsTopCenterAlignmentItem1.Enabled = False
        Me.ToggleTableCellsTopCenterAlignmentItem1.Id = 377
        Me.ToggleTableCellsTopCenterAlignmentItem1.Name = "ToggleTableCellsTopCenterAlignmentItem1"
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Enabled = False
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Id = 378
        Me.ToggleTableCellsMiddleCenterAlignmentItem1.Name = "ToggleTableCellsMiddleCenterAlignmentItem1"
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Enabled = False
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Id = 379
        Me.ToggleTableCellsBottomCenterAlignmentItem1.Name = "ToggleTableCellsBottomCenterAlignmentItem1"
        Me.ToggleTableCellsTopRightAlignmentItem1.Enabled = False
        Me.ToggleTableCellsTopRightAlignmentItem1.Id = 380
        Me.ToggleTableCellsTopRightAlignmentItem1.Name = "ToggleTableCellsTopRightAlignmentItem1"
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Enabled = False
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Id = 381
        Me.ToggleTableCellsMiddleRightAlignmentItem1.Name = "ToggleTableCellsMiddleRightAlignmentItem1"
        Me.ToggleTableCellsBottomRightAlignmentItem1.Enabled = False
        Me.ToggleTableCellsBottomRightAlignmentItem1.Id = 382
        Me.ToggleTableCellsBottomRightAlignmentItem1.Name = "ToggleTableCellsBottomRightAlignmentItem1"
        Me.ShowTableOptionsFormItem1.Enabled = False
        Me.ShowTableOptionsFormItem1.Id = 383
        Me.ShowTableOptionsFormItem1.Name = "ShowTableOptionsFormItem1"
        Me.ChangeFloatingObjectFillColorItem1.Enabled = False
        Me.ChangeFloatingObjectFillColorItem1.Id = 384
        Me.ChangeFloatingObjectFillColorItem1.Name = "ChangeFloatingObjectFillColorItem1"
        Me.ChangeFloatingObjectOutlineColorItem1.Enabled = False
        Me.ChangeFloatingObjectOutlineColorItem1.Id = 385
        Me.ChangeFloatingObjectOutlineColorItem1.Name = "ChangeFloatingObjectOutlineColorItem1"
        Me.ChangeFloatingObjectOutlineWeightItem1.Edit = Me.RepositoryItemFloatingObjectOutlineWeight1
        Me.ChangeFloatingObjectOutlineWeightItem1.Enabled = False
        Me.ChangeFloatingObjectOutlineWeightItem1.Id = 386
        Me.ChangeFloatingObjectOutlineWeightItem1.Name = "ChangeFloatingObjectOutlineWeightItem1"
        Me.RepositoryItemFloatingObjectOutlineWeight1.AutoHeight = False
        Me.RepositoryItemFloatingObjectOutlineWeight1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFloatingObjectOutlineWeight1.Control = Nothing
        Me.RepositoryItemFloatingObjectOutlineWeight1.Name = "RepositoryItemFloatingObjectOutlineWeight1"
        Me.ChangeFloatingObjectTextWrapTypeItem1.Enabled = False
        Me.ChangeFloatingObjectTextWrapTypeItem1.Id = 387
        Me.ChangeFloatingObjectTextWrapTypeItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectSquareTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTightTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectThroughTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBehindTextWrapTypeItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectInFrontOfTextWrapTypeItem1)})
        Me.ChangeFloatingObjectTextWrapTypeItem1.Name = "ChangeFloatingObjectTextWrapTypeItem1"
        Me.SetFloatingObjectSquareTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectSquareTextWrapTypeItem1.Id = 388
        Me.SetFloatingObjectSquareTextWrapTypeItem1.Name = "SetFloatingObjectSquareTextWrapTypeItem1"
        Me.SetFloatingObjectTightTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectTightTextWrapTypeItem1.Id = 389
        Me.SetFloatingObjectTightTextWrapTypeItem1.Name = "SetFloatingObjectTightTextWrapTypeItem1"
        Me.SetFloatingObjectThroughTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectThroughTextWrapTypeItem1.Id = 390
        Me.SetFloatingObjectThroughTextWrapTypeItem1.Name = "SetFloatingObjectThroughTextWrapTypeItem1"
        Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1.Id = 391
        Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1.Name = "SetFloatingObjectTopAndBottomTextWrapTypeItem1"
        Me.SetFloatingObjectBehindTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectBehindTextWrapTypeItem1.Id = 392
        Me.SetFloatingObjectBehindTextWrapTypeItem1.Name = "SetFloatingObjectBehindTextWrapTypeItem1"
        Me.SetFloatingObjectInFrontOfTextWrapTypeItem1.Enabled = False
        Me.SetFloatingObjectInFrontOfTextWrapTypeItem1.Id = 393
        Me.SetFloatingObjectInFrontOfTextWrapTypeItem1.Name = "SetFloatingObjectInFrontOfTextWrapTypeItem1"
        Me.ChangeFloatingObjectAlignmentItem1.Enabled = False
        Me.ChangeFloatingObjectAlignmentItem1.Id = 394
        Me.ChangeFloatingObjectAlignmentItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectTopRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectMiddleLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectMiddleCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectMiddleRightAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBottomLeftAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBottomCenterAlignmentItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.SetFloatingObjectBottomRightAlignmentItem1)})
        Me.ChangeFloatingObjectAlignmentItem1.Name = "ChangeFloatingObjectAlignmentItem1"
        Me.SetFloatingObjectTopLeftAlignmentItem1.Enabled = False
        Me.SetFloatingObjectTopLeftAlignmentItem1.Id = 395
        Me.SetFloatingObjectTopLeftAlignmentItem1.Name = "SetFloatingObjectTopLeftAlignmentItem1"
        Me.SetFloatingObjectTopCenterAlignmentItem1.Enabled = False
        Me.SetFloatingObjectTopCenterAlignmentItem1.Id = 396
        Me.SetFloatingObjectTopCenterAlignmentItem1.Name = "SetFloatingObjectTopCenterAlignmentItem1"
        Me.SetFloatingObjectTopRightAlignmentItem1.Enabled = False
        Me.SetFloatingObjectTopRightAlignmentItem1.Id = 397
        Me.SetFloatingObjectTopRightAlignmentItem1.Name = "SetFloatingObjectTopRightAlignmentItem1"
        Me.SetFloatingObjectMiddleLeftAlignmentItem1.Enabled = False
        Me.SetFloatingObjectMiddleLeftAlignmentItem1.Id = 398
        Me.SetFloatingObjectMiddleLeftAlignmentItem1.Name = "SetFloatingObjectMiddleLeftAlignmentItem1"
        Me.SetFloatingObjectMiddleCenterAlignmentItem1.Enabled = False
        Me.SetFloatingObjectMiddleCenterAlignmentItem1.Id = 399
        Me.SetFloatingObjectMiddleCenterAlignmentItem1.Name = "SetFloatingObjectMiddleCenterAlignmentItem1"
        Me.SetFloatingObjectMiddleRightAlignmentItem1.Enabled = False
        Me.SetFloatingObjectMiddleRightAlignmentItem1.Id = 400
        Me.SetFloatingObjectMiddleRightAlignmentItem1.Name = "SetFloatingObjectMiddleRightAlignmentItem1"
        Me.SetFloatingObjectBottomLeftAlignmentItem1.Enabled = False
        Me.SetFloatingObjectBottomLeftAlignmentItem1.Id = 401
        Me.SetFloatingObjectBottomLeftAlignmentItem1.Name = "SetFloatingObjectBottomLeftAlignmentItem1"
        Me.SetFloatingObjectBottomCenterAlignmentItem1.Enabled = False
        Me.SetFloatingObjectBottomCenterAlignmentItem1.Id = 402
        Me.SetFloatingObjectBottomCenterAlignmentItem1.Name = "SetFloatingObjectBottomCenterAlignmentItem1"
        Me.SetFloatingObjectBottomRightAlignmentItem1.Enabled = False
        Me.SetFloatingObjectBottomRightAlignmentItem1.Id = 403
        Me.SetFloatingObjectBottomRightAlignmentItem1.Name = "SetFloatingObjectBottomRightAlignmentItem1"
        Me.FloatingObjectBringForwardSubItem1.Enabled = False
        Me.FloatingObjectBringForwardSubItem1.Id = 404
        Me.FloatingObjectBringForwardSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectBringForwardItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectBringToFrontItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectBringInFrontOfTextItem1)})
        Me.FloatingObjectBringForwardSubItem1.Name = "FloatingObjectBringForwardSubItem1"
        Me.FloatingObjectBringForwardItem1.Enabled = False
        Me.FloatingObjectBringForwardItem1.Id = 405
        Me.FloatingObjectBringForwardItem1.Name = "FloatingObjectBringForwardItem1"
        Me.FloatingObjectBringToFrontItem1.Enabled = False
        Me.FloatingObjectBringToFrontItem1.Id = 406
        Me.FloatingObjectBringToFrontItem1.Name = "FloatingObjectBringToFrontItem1"
        Me.FloatingObjectBringInFrontOfTextItem1.Enabled = False
        Me.FloatingObjectBringInFrontOfTextItem1.Id = 407
        Me.FloatingObjectBringInFrontOfTextItem1.Name = "FloatingObjectBringInFrontOfTextItem1"
        Me.FloatingObjectSendBackwardSubItem1.Enabled = False
        Me.FloatingObjectSendBackwardSubItem1.Id = 408
        Me.FloatingObjectSendBackwardSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectSendBackwardItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectSendToBackItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.FloatingObjectSendBehindTextItem1)})
        Me.FloatingObjectSendBackwardSubItem1.Name = "FloatingObjectSendBackwardSubItem1"
        Me.FloatingObjectSendBackwardItem1.Enabled = False
        Me.FloatingObjectSendBackwardItem1.Id = 409
        Me.FloatingObjectSendBackwardItem1.Name = "FloatingObjectSendBackwardItem1"
        Me.FloatingObjectSendToBackItem1.Enabled = False
        Me.FloatingObjectSendToBackItem1.Id = 410
        Me.FloatingObjectSendToBackItem1.Name = "FloatingObjectSendToBackItem1"
        Me.FloatingObjectSendBehindTextItem1.Enabled = False
        Me.FloatingObjectSendBehindTextItem1.Id = 411
        Me.FloatingObjectSendBehindTextItem1.Name = "FloatingObjectSendBehindTextItem1"
        Me.PivotToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.PivotToolsRibbonPageCategory1.Name = "PivotToolsRibbonPageCategory1"
        Me.PivotToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage1, Me.DashboardItemDesignRibbonPage1})
        Me.PivotToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup1, Me.InteractivitySettingsRibbonPageGroup1})
        Me.DataRibbonPage1.Name = "DataRibbonPage1"
        Me.DataRibbonPage1.Visible = False
        Me.FilteringRibbonPageGroup1.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup1.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup1.Name = "FilteringRibbonPageGroup1"
        Me.InteractivitySettingsRibbonPageGroup1.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup1.Name = "InteractivitySettingsRibbonPageGroup1"
        Me.DashboardItemDesignRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup1, Me.PivotInitialStateRibbonPageGroup1, Me.PivotLayoutRibbonPageGroup1})
        Me.DashboardItemDesignRibbonPage1.Name = "DashboardItemDesignRibbonPage1"
        Me.DashboardItemDesignRibbonPage1.Visible = False
        Me.CommonItemDesignRibbonPageGroup1.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup1.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup1.Name = "CommonItemDesignRibbonPageGroup1"
        Me.PivotInitialStateRibbonPageGroup1.ItemLinks.Add(Me.PivotInitialStateBarItem1)
        Me.PivotInitialStateRibbonPageGroup1.Name = "PivotInitialStateRibbonPageGroup1"
        Me.PivotLayoutRibbonPageGroup1.ItemLinks.Add(Me.PivotShowTotalsBarItem1)
        Me.PivotLayoutRibbonPageGroup1.ItemLinks.Add(Me.PivotShowGrandTotalsBarItem1)
        Me.PivotLayoutRibbonPageGroup1.ItemLinks.Add(Me.PivotLayoutTypeBarItem1)
        Me.PivotLayoutRibbonPageGroup1.ItemLinks.Add(Me.PivotRowTotalsPositionBarItem1)
        Me.PivotLayoutRibbonPageGroup1.ItemLinks.Add(Me.PivotColumnTotalsPositionBarItem1)
        Me.PivotLayoutRibbonPageGroup1.ItemLinks.Add(Me.PivotValuesPositionBarItem1)
        Me.PivotLayoutRibbonPageGroup1.ItemLinks.Add(Me.PivotResetLayoutOptionsBarItem1)
        Me.PivotLayoutRibbonPageGroup1.Name = "PivotLayoutRibbonPageGroup1"
        Me.GridToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.GridToolsRibbonPageCategory1.Name = "GridToolsRibbonPageCategory1"
        Me.GridToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage2, Me.DashboardItemDesignRibbonPage2})
        Me.GridToolsRibbonPageCategory1.Visible = False
        Me.DataRibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup2, Me.MasterFilterRibbonPageGroup1, Me.InteractivitySettingsRibbonPageGroup2})
        Me.DataRibbonPage2.Name = "DataRibbonPage2"
        Me.DataRibbonPage2.Visible = False
        Me.FilteringRibbonPageGroup2.ItemLinks.Add(Me.EditFilterBarItem1)
    End Sub

End Class
End Namespace
