Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Purchase))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnRight.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnRight.Location = New System.Drawing.Point(631, 66)
        Me.BtnRight.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnRight.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnRight.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(46, 44)
        Me.BtnRight.TabIndex = 109
        Me.BtnRight.TabStop = False
        Me.BtnLeft.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLeft.Appearance.Options.UseFont = True
        Me.BtnLeft.ImageOptions.Image = CType(resources.GetObject("BtnLeft.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnLeft.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnLeft.Location = New System.Drawing.Point(631, 251)
        Me.BtnLeft.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnLeft.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnLeft.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnLeft.Name = "BtnLeft"
        Me.BtnLeft.Size = New System.Drawing.Size(48, 44)
        Me.BtnLeft.TabIndex = 108
        Me.BtnLeft.TabStop = False
        Me.BtnLpoCon.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnLpoCon.CausesValidation = False
        Me.BtnLpoCon.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLpoCon.ForeColor = System.Drawing.Color.White
        Me.BtnLpoCon.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLpoCon.Location = New System.Drawing.Point(697, 374)
        Me.BtnLpoCon.Name = "BtnLpoCon"
        Me.BtnLpoCon.Size = New System.Drawing.Size(77, 38)
        Me.BtnLpoCon.TabIndex = 58
        Me.BtnLpoCon.Text = "Import"
        Me.BtnLpoCon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLpoCon.UseVisualStyleBackColor = False
        Me.BtnLpoexit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnLpoexit.CausesValidation = False
        Me.BtnLpoexit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLpoexit.ForeColor = System.Drawing.Color.White
        Me.BtnLpoexit.Image = CType(resources.GetObject("BtnLpoexit.Image"), System.Drawing.Image)
        Me.BtnLpoexit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLpoexit.Location = New System.Drawing.Point(789, 373)
        Me.BtnLpoexit.Name = "BtnLpoexit"
        Me.BtnLpoexit.Size = New System.Drawing.Size(77, 38)
        Me.BtnLpoexit.TabIndex = 55
        Me.BtnLpoexit.Text = "&Close"
        Me.BtnLpoexit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLpoexit.UseVisualStyleBackColor = False
        Me.DgvLpo2.AllowUserToAddRows = False
        Me.DgvLpo2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvLpo2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvLpo2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLpo2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvLpo2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvLpo2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgvLpo2.Location = New System.Drawing.Point(692, 27)
        Me.DgvLpo2.Name = "DgvLpo2"
        Me.DgvLpo2.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLpo2.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvLpo2.RowHeadersVisible = False
        Me.DgvLpo2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvLpo2.Size = New System.Drawing.Size(602, 330)
        Me.DgvLpo2.TabIndex = 54
        Me.DgvLpo1.AllowUserToAddRows = False
        Me.DgvLpo1.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvLpo1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvLpo1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLpo1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvLpo1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvLpo1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DgvLpo1.Location = New System.Drawing.Point(15, 27)
        Me.DgvLpo1.Name = "DgvLpo1"
        Me.DgvLpo1.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvLpo1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DgvLpo1.RowHeadersVisible = False
        Me.DgvLpo1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvLpo1.Size = New System.Drawing.Size(602, 330)
        Me.DgvLpo1.TabIndex = 53
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1344, 634)
        Me.Controls.Add(Me.LblGrn)
        Me.Controls.Add(Me.LblError)
        Me.Controls.Add(Me.TxtPc)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panelgst)
        Me.Controls.Add(Me.AlpnlStock)
        Me.Controls.Add(Me.PnlBrstock)
        Me.Controls.Add(Me.FraImport)
        Me.Controls.Add(Me.GrpOrd)
        Me.Controls.Add(Me.FraLpo)
        Me.Controls.Add(Me.PnlTrn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Purchase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase"
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelAddLess.ResumeLayout(False)
        Me.PanelAddLess.PerformLayout()
        CType(Me.DgvAddLess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlExpense.ResumeLayout(False)
        Me.PnlExpense.PerformLayout()
        CType(Me.AcGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStock.ResumeLayout(False)
        Me.PanelStock.PerformLayout()
        Me.PanelButtons.ResumeLayout(False)
        Me.FraAc.ResumeLayout(False)
        Me.FraAc.PerformLayout()
        Me.PnlCurrency.ResumeLayout(False)
        Me.PnlCurrency.PerformLayout()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPending.ResumeLayout(False)
        CType(Me.DgvPendet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraBarcode.ResumeLayout(False)
        Me.FraBarcode.PerformLayout()
        CType(Me.DgBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        Me.AlpnlStock.ResumeLayout(False)
        Me.AlpnlStock.PerformLayout()
        Me.Panelgst.ResumeLayout(False)
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraImport.ResumeLayout(False)
        Me.FraImport.PerformLayout()
        Me.FraPending.ResumeLayout(False)
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTrn.ResumeLayout(False)
        Me.PnlTrn.PerformLayout()
        Me.PnlBrstock.ResumeLayout(False)
        Me.GrpOrd.ResumeLayout(False)
        CType(Me.DgvOrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraLpo.ResumeLayout(False)
        CType(Me.DgvLpo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvLpo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
