Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleShowTableGridLinesItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ChangeTableCellsShadingItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SelectTableElementsItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SelectTableCellItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SelectTableColumnItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SelectTableRowItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SelectTableItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ShowTablePropertiesFormItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.DeleteTableElementsItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ShowDeleteTableCellsFormItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.DeleteTableColumnsItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.DeleteTableRowsItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.DeleteTableItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.InsertTableRowAboveItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.InsertTableRowBelowItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.InsertTableColumnToLeftItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.InsertTableColumnToRightItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.MergeTableCellsItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ShowSplitTableCellsForm1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SplitTableItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableAutoFitItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableAutoFitContentsItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableAutoFitWindowItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableFixedColumnWidthItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsTopLeftAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsMiddleLeftAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsBottomLeftAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsTopCenterAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsMiddleCenterAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsBottomCenterAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsTopRightAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsMiddleRightAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ToggleTableCellsBottomRightAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ShowTableOptionsFormItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ChangeFloatingObjectFillColorItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ChangeFloatingObjectOutlineColorItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ChangeFloatingObjectOutlineWeightItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ChangeFloatingObjectTextWrapTypeItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectSquareTextWrapTypeItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectTightTextWrapTypeItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectThroughTextWrapTypeItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectTopAndBottomTextWrapTypeItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectBehindTextWrapTypeItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectInFrontOfTextWrapTypeItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.ChangeFloatingObjectAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectTopLeftAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectTopCenterAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectTopRightAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectMiddleLeftAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectMiddleCenterAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectMiddleRightAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectBottomLeftAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectBottomCenterAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.SetFloatingObjectBottomRightAlignmentItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectBringForwardSubItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectBringForwardItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectBringToFrontItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectBringInFrontOfTextItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectSendBackwardSubItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectSendBackwardItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectSendToBackItem1)
        Me.TextBoxEditorBarController1.BarItems.Add(Me.FloatingObjectSendBehindTextItem1)
        '
        'TextBoxEditorBarController1
        '
        Me.TextBoxEditorBarController1.Designer = Me.DashboardDesigner1
        '
        'DashboardViewer1
        '
        Me.DashboardViewer1.DashboardSource = GetType(Global.allaNia.Win_Dashboards.Dashboard1)
        Me.DashboardViewer1.Location = New System.Drawing.Point(181, 141)
        Me.DashboardViewer1.Name = "DashboardViewer1"
        Me.DashboardViewer1.Size = New System.Drawing.Size(850, 150)
        Me.DashboardViewer1.TabIndex = 3
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1293, 532)
        Me.Controls.Add(Me.DashboardViewer1)
        Me.Controls.Add(Me.DashboardDesigner1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.DashboardBackstageViewControl1)
        Me.Name = "Form4"
        Me.Text = "Form4"
        CType(Me.DashboardBarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DashboardBackstageViewControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DashboardBackstageViewControl1.ResumeLayout(False)
        Me.BackstageViewClientControl1.ResumeLayout(False)
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichEditFontSizeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemBorderLineStyle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemBorderLineWeight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFloatingObjectOutlineWeight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DashboardPopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DashboardBarController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBoxEditorBarController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DashboardViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
