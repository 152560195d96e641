' Validates the account, profit-centre and branch codes typed into the voucher grid. It fills the
' linked row fields from master lookups, or falls back to a search dialog when a code is not
' found. It also handles the outstanding-bills grid, where ticking a row sets its adjusted amount
' and refreshes the totals. Lookup results arrive in the shared form fields Acdata, Profitdata and
' Brdata. TxtPc carries the typed code into each search dialog and the chosen code back out.
' Header-panel mouse events drag the form, and Escape in the outstanding grid hides it and returns
' focus to the main grid.
Imports DevExpress.XtraEditors.Controls
Namespace allaNia
Partial Public Class BRJVMDRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branches on the focused column's name; setting e.Valid to False keeps the editor open so the
    ''' user must re-enter the cell.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim sum As Double = 0
        ' Any exception rejects the edit by setting e.Valid to False.
        Try
            If GridView2.FocusedColumn.Name = "colAcCode" Then
                Try
                    ' A lone "." accepts the edit without any lookup and jumps to the narration
                    ' box; the inner Try discards any failure of this check so validation carries
                    ' on.
                    If (Trim(RnullS(e.Value)) = ".") Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try
                ' TxtPc is seeded with the typed code so the search dialog starts from it, and
                ' each branch reads TxtPc again after the dialog returns.
                TxtPc.Text = Trim(RnullS(e.Value))

                AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)

                ' On an unknown code the search dialog runs. A picked code is written into both
                ' the cell and e.Value; a blank result clears the cell and rejects the edit.
                If (Acdata.AcExists = False) Then
                    m_SrchAcmas(TxtPc, "")
                    If Not Trim(TxtPc.Text) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If
                Else
                    ' A known account fills code, description (name and Acpl joined by a space),
                    ' unit type and id into the focused row.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                    ' RefNo is only defaulted to the cheque number when it is blank, so a
                    ' reference already typed survives re-validation. The cheque number and date
                    ' below are overwritten every time.
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                    End If
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                    ' The cheque date is stored as text in yyyy-MM-dd form, not as a date value.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                ' Profit centres follow the same lookup, search-on-miss and reject-on-blank
                ' pattern as accounts.
                ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                If (Profitdata.PrExists = False) Then
                    m_SrchPROFIT(TxtPc)
                    If Not Trim(TxtPc.Text) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If
                Else
                    ' A found profit centre writes its code, name and id into the row.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)
                End If
            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then
                TxtPc.Text = Trim(RnullS(e.Value))

                ' Branches repeat the lookup pattern, with one extra check on found codes.
                BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)

                If (Brdata.BrExists = False) Then
                    m_SrchBranch(TxtPc, "")
                    If Not Trim(TxtPc.Text) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If
                ElseIf Trim(RnullS(e.Value)) = Trim(TxtBc.Text) Then
                    MsgBox("INVALID BRANCH CODE")
                    e.Valid = False
                    e.Value = ""
                    Exit Sub
                Else
                    ' Only a found branch that differs from TxtBc reaches this point and stores
                    ' its code and id.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                End If
                ' When the balance option is ticked, the row's account balance is fetched at the
                ' row's branch as of the voucher date. Both values are read back from the grid
                ' cells, so a code chosen in the search dialog is used.
                If ChkBalanc.Checked Then
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "Galnerel_Kluster", "<DB_PASSWORD>")
                    ' Reloads the row's account into Acdata so the label shows that account's
                    ' name, whichever column's lookup last filled Acdata.
                    AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                    ' The sign is dropped with Math.Abs and shown as a suffix: Clb of -1500 shows
                    ' the formatted 1500 followed by " Cr", while 1500 or 0 ends in " Dr".
                    Lblgridbal.Text = Acdata.Acnm + " " + Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If
            End If
        Catch ex As Exception
            ' Any exception in the steps above is shown to the user and the edit is rejected.
            MsgBox(ex.Message)
            e.Valid = False
        End Try

    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Closing disposes the form outright.
        Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's top-left corner, so moving keeps the grab
        ' point under the cursor. For example, cursor X 500 with Left 300 gives mousex 200, and
        ' moving the cursor to 650 puts Left at 450.
        mousex = Windows.Forms.Cursor.Position.X - Left
        mousey = Windows.Forms.Cursor.Position.Y - Top
    End Sub
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        ' Moves only between MouseDown and MouseUp on the header panel.
        If drag Then
            Left = Windows.Forms.Cursor.Position.X - mousex
            Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub Txtvou_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub

    Private Sub ChkBalanc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' The cash and grid balance labels are shown or hidden together with the checkbox.
        If ChkBalanc.Checked Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If

    End Sub

    Private Sub DgvOut_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try

        Catch obex As Exception

        End Try
    End Sub

    Private Sub DgvOut_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' Only changes in column index 6 are handled; the row's Select cell decides the
            ' amounts.
            If e.ColumnIndex = 6 Then


                ' Select is compared as the string "True". A ticked row takes its full bill amount
                ' (formatted at width 15); an unticked row has both adjusted and discount amounts
                ' zeroed.
                If (Trim(RnullS(DgvOut.Rows.Item(e.RowIndex).Cells("Select").Value)) = "True") Then
                    DgvOut.Rows(e.RowIndex).Cells("adjamt").Value = TransformN(rnull(DgvOut.Rows(e.RowIndex).Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    DgvOut.Rows(e.RowIndex).Cells("adjamt").Value = 0
                    DgvOut.Rows(e.RowIndex).Cells("disamt").Value = 0

                End If


            End If
        Catch obex As Exception
        End Try
    End Sub

    Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch obex As Exception

        End Try
    End Sub

    Private Sub DgvOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Sets the Esc flag, re-enables the main and save frames, and hides the outstanding
            ' frame before handing focus back to the voucher grid.
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            GridView2.Focus()
        End If
    End Sub

    Private Sub DgvOut_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try

            ' A click toggles selection. A Select value of -1, the numeric value Visual Basic
            ' gives True, counts as ticked and is cleared with zero amounts; anything else becomes
            ' ticked with the full bill amount.
            If rnull(DgvOut.Rows.Item(DgvOut.CurrentRow.Index).Cells("Select").Value) = -1 Then
                DgvOut.Rows.Item(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows.Item(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            ' Column totals are recalculated after each toggle so the adjusted sum tracks the
            ' ticks.
            Calc_Coltotal2()
        Catch obex As Exception

        End Try
    End Sub

    Private Sub DgvOut_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try

            ' The single click has already toggled the row, so the double-click re-applies that
            ' state. It reads the Select cell as the string "True", while the single click
            ' compares it numerically with -1.
            If RnullS(DgvOut.Rows.Item(DgvOut.CurrentRow.Index).Cells("Select").Value) <> "True" Then
                DgvOut.Rows.Item(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows.Item(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If

            ' Totals are recalculated again after the double-click settles the row.
            Calc_Coltotal2()
        Catch obex As Exception

        End Try
    End Sub

    Private Sub FraOut_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FraOut.Enter

    End Sub
End Class
End Namespace
