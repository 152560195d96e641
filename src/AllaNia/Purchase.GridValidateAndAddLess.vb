' Validates and fills the rows of the KtFlex1 item grid and the DgvAddLess grid, and opens the
' side panels for new products, add/less entries, reorders and pending-order details. Item
' validation looks up the code typed in column 1, fills the row's tax, rate and price columns from
' ProData, and sets Nogroup when the product lacks a group, category or company. The LostFocus
' handler then reads NewProd, Nogroup and ProData to open AlpnlStock, so it depends on the state
' left by the last validation. Both grids use LblError as a carrier for search dialogs: it gets
' the typed text and is passed to the search routine. Whatever text it then holds is copied back
' into the cell, and LblError is cleared.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraEditors.DXErrorProvider


Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 1 holds a product code or barcode and is resolved against the product master. Columns
    ''' 8 and 9 are checked as tax codes, and other columns only trigger totals or navigation. Each
    ''' rejection sets Valid to False and leaves at once.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As EventArgs) Handles KtFlex1.KtValidate
        Dim Dt As New DataTable
        If KtFlex1.Col = 1 Then
            ' A lone "." ends item entry by moving focus to the save button, with no lookup.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                Btnsave.Focus()
            Else
                ' The trimmed cell text, Stid and the branch go to GetBarcode, and its result
                ' becomes the product code in TxtPc that GetProMas uses to fill ProData.
                TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
                ProDataFn.GetProMas(TxtPc.Text, ProData)
                If Not ProData.CPM_EXIST Then
                    ' An empty cell that is not found is left alone and Valid is not changed, so a
                    ' blank row passes.
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                        LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                        m_srchpromas(LblError, "ISNULL(PM_INV,0)=0 AND ISNULL(PM_INACTIVE,0)=0")
                        KtFlex1.CtlText = LblError.Text
                        KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                        KtFlex1.Refresh()
                        LblError.Text = ""
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                Else
                    ' Products with a nonzero CPm_Inv are refused without a message, unlike
                    ' inactive ones. This matches the search filter above, which offers only rows
                    ' where PM_INV and PM_INACTIVE are zero.
                    If ProData.CPm_Inv <> 0 Then
                        KtFlex1.Valid = False
                        Exit Sub
                    End If
                    If ProData.Inactive = 1 Then
                        MsgBox("Inactive Product")
                        KtFlex1.Valid = False
                        KtFlex1.Focus()
                        Exit Sub
                    End If
                    ' Writing the resolved code back replaces a scanned barcode with the product
                    ' code, so later checks compare product codes.
                    KtFlex1.CtlText = TxtPc.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                    KtFlex1.Refresh()
                    ' A product missing any of generic group, category or company stops here
                    ' without a description or prices, and Valid stays unchanged. The LostFocus
                    ' handler then opens AlpnlStock with ProData so those fields can be completed.
                    If Len(Trim(ProData.CPM_IG)) = 0 Or Len(Trim(ProData.CPM_CAT)) = 0 Or Len(Trim(ProData.CPM_CC)) = 0 Then
                        Nogroup = True
                        Exit Sub
                    End If
                    KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE

                    BilldataFn.GetStockshow(TxtPc.Text, 1, Dt, 0, Trim(txtBranch.Text))
                    ' Column 23 holds the code last loaded into this row. Defaults are copied only
                    ' when the code changes. For example, retyping code A over A keeps any edited
                    ' rates, while typing B over A reloads columns 8 to 36.
                    If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 23))) Then

                        ' Column 8 is formatted first and then overwritten with 0 when CmbType is
                        ' on its third entry, so that type always carries zero purchase tax.
                        KtFlex1.TextMatrix(KtFlex1.Row, 8) = TransformN(rnull(ProData.Cpm_Ptax), 6, 2, True, "")
                        If CmbType.SelectedIndex = 2 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 8) = 0
                        End If
                        KtFlex1.TextMatrix(KtFlex1.Row, 9) = Trim(TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 10) = Trim(TransformN(rnull(ProData.CPM_PRT), 12, 4, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 13) = Trim(TransformN(rnull(ProData.CPM_MRP), 12, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 15) = Trim(TransformN(rnull(ProData.CPM_SRT), 12, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 27) = Trim(TransformN(rnull(ProData.Cess), 6, 2, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 28) = Trim(TransformN(rnull(ProData.Cess2), 12, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 29) = ProData.Cpm_Hsn
                        KtFlex1.TextMatrix(KtFlex1.Row, 36) = ProData.CPM_ID

                    End If
                    ' Recording the code here is what lets the comparison above skip reloading on
                    ' the next validation of the same row.
                    KtFlex1.TextMatrix(KtFlex1.Row, 23) = Trim(RnullS(TxtPc.Text))
                    Showstock(0, 0)

                    If KtFlex1.Col = 4 Then
                        Packflg = "Q"
                        Packdisplay()
                        DgvPack.Focus()
                    Else
                        KtFlex1.Tag = "10"

                    End If
                End If


            End If
        Else
            ' A tax code not found by GetPTxMas is cleared in both the editor and the cell and
            ' rejected, so no unknown tax code stays in the row.
            If (KtFlex1.Col = 8 Or KtFlex1.Col = 9) Then
                TxdataFn.GetPTxMas(rnull(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)), Txdata)
                If Not Txdata.Txexists Then
                    KtFlex1.Valid = False
                    KtFlex1.CtlText = ""
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = ""
                End If
            End If
            ' Column 4 passes control to the DgvPack grid instead of recalculating totals here.
            If KtFlex1.Col = 4 Then
                Packflg = "Q"
                Packdisplay()
                DgvPack.Focus()
            Else
                If (KtFlex1.Col = 4 Or KtFlex1.Col = 8 Or KtFlex1.Col = 10 Or KtFlex1.Col = 11 Or KtFlex1.Col = 19 Or KtFlex1.Col = 20 Or KtFlex1.Col = 21) Then Calc_Total()
                ' With ChkSkipFields checked, leaving column 10 or 11 jumps straight to column 29
                ' and passes over the columns between.
                If ChkSkipFields.Checked = True Then
                    If KtFlex1.Col = 10 Or KtFlex1.Col = 11 Then
                        KtFlex1.Col = 29
                    End If

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets every remaining assignment run even if one fails, for example when
    ''' a ProData field cannot be assigned to a text box.
    ''' </summary>
    Private Sub KtFlex1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles KtFlex1.LostFocus
        On Error Resume Next
        ' NewProd opens the stock panel blank. The text in NewProdText becomes the barcode, and
        ' the unit and weight get defaults.
        If NewProd = True Then

            AlpnlStock.BringToFront()
            AlpnlStock.Visible = True
            ' Only text starting with a digit is kept as a barcode. "8901" is kept, while "Soap"
            ' or an empty string leaves txtbarcode blank, because Mid returns "" and "" is not >=
            ' "0".
            If Mid(NewProdText, 1, 1) >= "0" And Mid(NewProdText, 1, 1) <= "9" Then
                txtbarcode.Text = NewProdText
            Else
                txtbarcode.Text = ""
            End If
            Txtpac.Text = ""
            txtname.Text = ""
            ' Unit defaults to PCS and weight to 1; every other field starts empty.
            CmbSpac1.Text = "PCS"
            txtcode.Text = ""
            txtgeneric.Text = ""
            txtcategory.Text = ""
            txtcompany.Text = ""
            TxtGptax.Text = ""
            TxtStper.Text = ""
            txtbyrate.Text = ""
            TxtSerate.Text = ""
            TxtGmrp.Text = ""
            Txtweight.Text = "1"
            Lblcategory.Text = ""
            Lblgeneric.Text = ""
            LblCompany.Text = ""
            CmbDept.Text = ""
            txtname.Focus()

        Else
            ' For a product with missing grouping, the panel is prefilled from ProData as left by
            ' the last validation. Focus goes to txtgeneric, the first of the three fields that
            ' triggered it. The code box takes NewProdText rather than a ProData field.
            If Nogroup = True Then
                AlpnlStock.Visible = True
                txtcode.Text = NewProdText
                txtname.Text = ProData.CPM_NM
                CmbSpac1.Text = ProData.CPM_UNP
                CmbDept.Text = ProData.Cpm_Dept

                txtgeneric.Text = ProData.CPM_IG
                txtcategory.Text = ProData.CPM_CAT
                txtcompany.Text = ProData.CPM_CC
                TxtGptax.Text = ProData.Cpm_Ptax
                TxtStper.Text = ProData.Cpm_Tps
                txtbyrate.Text = ProData.CPM_PRT
                TxtSerate.Text = ProData.CPM_SRT
                TxtGmrp.Text = ProData.CPM_MRP
                Txtweight.Text = ProData.CPM_WEIGHT
                txtbarcode.Text = ProData.CPM_BARCODE
                Txtpac.Text = ProData.Cpm_Pac

                Lblcategory.Text = ""
                Lblgeneric.Text = ""
                LblCompany.Text = ""
                txtgeneric.Focus()

            End If
        End If
    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As Object, ByVal e As EventArgs) Handles KtFlex1.RowColChange
        ' Column 0 is rewritten with the row index on every cursor move, so the row number shown
        ' follows the current row, e.g. row 5 shows 5.
        KtFlex1.TextMatrix(KtFlex1.Row, 0) = KtFlex1.Row
        ' While the row has no code in column 1, the cursor cannot stay in a later column and is
        ' sent back to column 1.
        If (KtFlex1.Col >= 1) And (Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0) Then
            KtFlex1.Col = 1
        End If
        ' m_globalPmcod changes only for rows with a code, so moving onto an empty row keeps the
        ' previous value.
        If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then m_globalPmcod = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))

        ' Column 38 is shown as a pack label, red when it reads "NIL" and green otherwise.
        LblPack1.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 38)))
        If Trim(LblPack1.Text) = "NIL" Then
            LblPack1.ForeColor = Color.Red
        Else
            LblPack1.ForeColor = Color.Green
        End If
    End Sub

    Private Sub TxtCracCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCracCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCracCode, "")
        End If
    End Sub

    Private Sub TxtCracCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCracCode.TextChanged

    End Sub

    ''' <summary>
    ''' The account code is checked only when TxtExp holds a nonzero value; Val of an empty box is
    ''' 0, so a blank amount skips the check. An unknown code opens the account search, and e.Cancel
    ''' keeps focus in the box.
    ''' </summary>
    Private Sub TxtCracCode_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtCracCode.Validating
        If Val(TxtExp.Text) = 0 Then Exit Sub
        AcdataFn.GetAcmas(Trim(TxtCracCode.Text), Acdata, Me.DbService1)
        If Not Acdata.AcExists Then
            m_SrchAcmas(TxtCracCode, "")
            e.Cancel = True
        Else
            LblCraccod.Text = Acdata.Acnm
        End If
    End Sub


    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub


    ''' <summary>
    ''' Closing re-enables PanelButtons, which BtnAddless disables while the add/less panel is open.
    ''' </summary>
    Private Sub BtnAddclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddclose.Click
        PanelAddLess.SendToBack()
        PanelAddLess.Visible = False
        PanelButtons.Enabled = True
    End Sub

    Private Sub BtnAddless_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddless.Click
        PanelAddLess.Visible = True
        PanelAddLess.BringToFront()
        PanelAddLess.Enabled = True
        PanelButtons.Enabled = False
        DgvAddLess.Focus()
    End Sub


    ''' <summary>
    ''' Keystrokes are queued to steer the cursor after an edit. Columns 1 and 2 send Tab, then Up
    ''' to undo the row change Enter causes. Column 3 returns to the row start. Column 0 goes up and
    ''' then two columns right, landing on column 2 past the name filled from the lookup.
    ''' </summary>
    Private Sub DgvAddLess_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvAddLess.CellEndEdit
        On Error Resume Next
        If e.ColumnIndex >= 1 And e.ColumnIndex < 3 Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")
        ElseIf e.ColumnIndex = 3 Then
            SendKeys.Send("{home}")
        ElseIf e.ColumnIndex = 0 Then
            SendKeys.Send("{Up}")
            SendKeys.Send("{RIGHT}")
            SendKeys.Send("{RIGHT}")
        End If
    End Sub

    ''' <summary>
    ''' Validation is skipped while the close button is active so the panel can close with an
    ''' unfinished cell. An empty account cell is accepted.
    ''' </summary>
    Private Sub DgvAddLess_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvAddLess.CellValidating
        If ActiveControl Is BtnAddclose Then Exit Sub
        On Error Resume Next
        If e.ColumnIndex = 0 Then
            If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
            AcdataFn.GetAcmas(RnullS(e.FormattedValue), Acdata, Me.DbService1)
            ' If the search leaves a code in LblError, Enter is sent to commit it. e.Cancel keeps
            ' the editor open either way.
            If Not Acdata.AcExists Then
                If Len(Trim(e.FormattedValue)) <> 0 Then
                    LblError.Text = e.FormattedValue
                    m_SrchAcmas(LblError, "")
                    DgvAddLess(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                    DgvAddLess.RefreshEdit()
                    If Len(Trim(LblError.Text)) <> 0 Then
                        SendKeys.Send("{Enter}")
                    End If
                    LblError.Text = ""
                    e.Cancel = True
                End If
            Else
                ' A found account fills the name in column 1, the id in column 7 and the value 1
                ' in column 6.
                DgvAddLess(0, e.RowIndex).Value = e.FormattedValue
                DgvAddLess.RefreshEdit()
                DgvAddLess(1, e.RowIndex).Value = Acdata.Acnm
                DgvAddLess(6, e.RowIndex).Value = 1
                DgvAddLess(7, e.RowIndex).Value = Acdata.Acid
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete asks first with Cancel as the default button, then recalculates the add/less total.
    ''' F3 in column 0 runs the same account search as validation. Enter follows the same moves as
    ''' CellEndEdit, but sends Up only when a row exists below the current one.
    ''' </summary>
    Private Sub DgvAddLess_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvAddLess.KeyDown
        'Delete row from grid
        On Error Resume Next
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.Information + vbOKCancel + MsgBoxStyle.DefaultButton2) = vbOK Then
                DgvAddLess.Rows.Remove(DgvAddLess.CurrentRow)
                Calc_Addlesstotal()
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                LblError.Text = RnullS(DgvAddLess(0, DgvAddLess.CurrentRow.Index).Value)
                m_SrchAcmas(LblError, "")
                DgvAddLess(0, DgvAddLess.CurrentRow.Index).Value = LblError.Text
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{Enter}")
                End If
                LblError.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If DgvAddLess.CurrentCell.ColumnIndex > 0 And DgvAddLess.CurrentCell.ColumnIndex < 3 Then
                SendKeys.Send("{TAB}")
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 3 Then
                SendKeys.Send("{HOME}")
            ElseIf DgvAddLess.CurrentCell.ColumnIndex = 0 Then
                If DgvAddLess.CurrentRow.Index + 1 < DgvAddLess.Rows.Count Then
                    SendKeys.Send("{UP}")
                End If
                SendKeys.Send("{RIGHT}")
                SendKeys.Send("{RIGHT}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Totals are recalculated every time a row is left, and errors are ignored so leaving a row is
    ''' never blocked.
    ''' </summary>
    Private Sub DgvAddLess_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvAddLess.RowValidating
        On Error Resume Next
        Calc_Addlesstotal()
    End Sub

    ''' <summary>
    ''' Opening the reorder frame disables the account frame, the buttons and the item grid; nothing
    ''' in this handler re-enables them.
    ''' </summary>
    Private Sub BtnReorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReorder.Click
        'Purchase Order
        Try
            FraLpo.BringToFront()
            FraLpo.Visible = True
            FraAc.Enabled = False
            PanelButtons.Enabled = False
            KtFlex1.Enabled = False
            DgvLpo1.Focus()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The hidden RO_vn value of the clicked pending row selects whose detail lines are loaded.
    ''' </summary>
    Private Sub DgvPending_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DgvPending.CellMouseDoubleClick
        PedningItems(rnull(DgvPending.CurrentRow.Cells("RO_vn").Value))
    End Sub

    ''' <summary>
    ''' Both the detail grid and the pending panel are hidden, and focus goes back to the item grid.
    ''' </summary>
    Private Sub BtnPclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPclose.Click
        DgvPendet.Visible = False
        PnlPending.Visible = False
        KtFlex1.Focus()
    End Sub

    ''' <summary>
    ''' Fetches pending detail lines for the given number and branch, binds them to DgvPendet, and
    ''' lays out the columns by name. A missing column name raises an exception here, since this
    ''' method has no error handling.
    ''' </summary>
    Private Sub PedningItems(ByVal Vno As Double)
        Dim Dt As New DataTable
        Dt = LpodataFn.GET_PENDINGLPODETAIL(Vno, Trim(txtBranch.Text))

        DgvPendet.DataSource = Dt
        DgvPendet.EnableHeadersVisualStyles = False
        DgvPendet.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPendet.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        ' Sorting is turned off on every column, so rows keep the order in which they were
        ' returned.
        For Each Colz As DataGridViewColumn In DgvPendet.Columns
            Colz.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        With Me.DgvPendet
            .Columns("RO_SNO").Width = 30
            .Columns("RO_SNO").HeaderText = "Sn"
            .Columns("RO_SNO").DisplayIndex = 0
            .Columns("RO_PC").Width = 110
            .Columns("RO_PC").HeaderText = "Code"
            .Columns("RO_PC").DisplayIndex = 1
            .Columns("PM_NM").Width = 310
            .Columns("PM_NM").HeaderText = "Description"
            .Columns("PM_NM").ReadOnly = True
            .Columns("PM_nm").DisplayIndex = 2
            .Columns("PM_UN").Width = 55
            .Columns("PM_UN").HeaderText = "PACK"
            .Columns("PM_UN").DisplayIndex = 3
            .Columns("PM_UN").DefaultCellStyle.Format = "N0"
            .Columns("PM_UN").ReadOnly = True
            .Columns("PM_PAC").Visible = False
            .Columns("RO_VN").Visible = False
            .Columns("RO_DT").Visible = False
            .Columns("RO_QTY").Width = 85
            .Columns("RO_QTY").HeaderText = "Qty"
            .Columns("RO_QTY").DisplayIndex = 7
            .Columns("RO_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Columns("RO_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Columns("RO_QTY").DefaultCellStyle.Format = "N0"

            .Columns("RO_BONUS").Width = 79
            .Columns("RO_BONUS").HeaderText = "Bonus"
            .Columns("RO_BONUS").DisplayIndex = 8
            .Columns("RO_BONUS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Columns("RO_BONUS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Columns("RO_BONUS").DefaultCellStyle.Format = "N0"
            .Columns("RO_RT").DisplayIndex = 9
            .Columns("RO_RT").HeaderText = "Rate"
            .Columns("RO_RT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Columns("RO_RT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before positive numbers, so Trim is needed. With m_IDecpos
            ' = 3, Str gives " 3" and the format becomes "N3".
            .Columns("RO_RT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))


        End With
        DgvPendet.Visible = True
        ' Tag is cleared and focus moved after the grid is shown, since a hidden control cannot
        ' take focus.
        DgvPendet.Tag = ""
        DgvPendet.Focus()

    End Sub

End Class
End Namespace
