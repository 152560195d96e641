' Runs the voucher entry grid (GridView2) and the outstanding-bill grid (DgvOut) of a
' receipt/payment form, plus its borderless-window chrome. Account, profit-centre and branch cells
' are validated as they are edited: each code is looked up, a search dialog is offered through the
' shared TxtPc box when the lookup fails, and the found master data fills the row. A credit amount
' on an "SD" account row in payment mode calls Get_Bills, which works with the DgvOut panel.
' Ticking bills there sets their adjusted amounts and calls Calc_Coltotal2, and Escape hides that
' panel and returns focus to GridView2.
Namespace allaNia
Partial Public Class BRRctvouXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks account, amount, profit-centre and branch cells as they are edited. Any exception
    ''' rejects the edit, so the editor stays open.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim ob As Double = 0

        Try
            ' FocusedColumn.Name picks the branch, so only these four columns are checked and
            ' edits in any other column pass.
            If GridView2.FocusedColumn.Name = "colAcCode" Then
                Try
                    ' Typing "." as the account code moves focus to the narration box and leaves
                    ' without a lookup. The inner Try keeps a failure in that check from rejecting
                    ' the edit.
                    If Trim(Module1.RnullS(e.Value)) = "." Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
                ' TxtPc is scratch space: it holds the typed code so the search routine can read
                ' it and write back the code the user picks.
                TxtPc.Text = Trim(Module1.RnullS(e.Value))
                AcdataFn.GetAcmas(Trim(Module1.RnullS(e.Value)), Acdata, DbService1)
                If Acdata.AcExists = False Then
                    ' After the search, a non-empty TxtPc means a code was picked and is written
                    ' to the cell. An empty one blanks the cell and sets e.Valid to False, so the
                    ' editor stays open.
                    ModuleSrch.m_SrchAcmas(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If
                Else
                    ' For a known account, the row takes the stored code, name plus Acpl as
                    ' Description, the unit type and the id. RefNo is filled from the header
                    ' cheque number only when it is blank, but ChequeNo and ChequeDt are always
                    ' overwritten from the header.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode"), Acdata.Accod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Untyp"), Acdata.AcUntyp)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Acid"), Acdata.Acid)
                    If Trim(Module1.RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("RefNo"), Trim(TxtChn.Text))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("ChequeNo"), Trim(TxtChn.Text))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            ElseIf GridView2.FocusedColumn.Name = "colCrAmount" Then
                ' Bills are fetched only in payment mode and only for rows whose Untyp is "SD".
                ' Every other case just recomputes totals.
                If m_Sysc.BPayment = True Then
                    If Trim(Module1.RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Untyp")))) = "SD" Then
                        ' -2147483647 is the DevExpress new-item-row handle, which has no index,
                        ' so the bill row becomes RowCount. For a focused row handle of 2, Billrow
                        ' is 3.
                        If GridView2.FocusedRowHandle = -2147483647 Then
                            Billrow = GridView2.RowCount
                        Else
                            Billrow = GridView2.FocusedRowHandle + 1
                        End If

                        ' The amount is written into the row before anything reads it, because
                        ' during ValidatingEditor the edited value is not yet committed. Without
                        ' this, LblCol and Get_Bills would see the old amount.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("CrAmount"), Module1.rnull(e.Value))

                        LblCol.Text = Module1.TransformN(Module1.rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("CrAmount"))), 13, m_IDecpos, True, "")

                        ' Get_Bills receives the row number and the row's account code, branch,
                        ' account id and branch id, so AcCode and Branch must already be set on
                        ' that row.
                        Get_Bills(Billrow, Trim(Module1.RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode")))),
                                  Trim(Module1.RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch")))),
                                  Module1.rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Acid"))),
                                  Module1.rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Brid"))))

                        Calc_Total()
                    Else
                        Calc_Total()
                    End If
                Else
                    Calc_Total()
                End If
            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then
                TxtPc.Text = Trim(Module1.RnullS(e.Value))
                ' Profit-centre cells follow the same lookup, search, write-back or reject pattern
                ' as account codes, storing code, name and Prid.
                ProfitDataFn.Get_Profit(Trim(Module1.RnullS(e.Value)), Profitdata, DbService1)
                If Profitdata.PrExists = False Then
                    ModuleSrch.m_SrchPROFIT(TxtPc)
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("PCentre"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If
                Else
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Pcentre"), Profitdata.Prcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Name"), Profitdata.Prnm)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Prid"), Profitdata.Prid)
                End If
            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then
                TxtPc.Text = Trim(Module1.RnullS(e.Value))
                ' Branch cells use the same pattern, and a found branch also sets Brid.
                BrdataFn.GetBrmas(Trim(Module1.RnullS(e.Value)), Brdata, DbService1)
                If Brdata.BrExists = False Then
                    ModuleSrch.m_SrchBranch(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If
                Else
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch"), Brdata.Brcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Brid"), Brdata.Brid)
                    ' With the balance box ticked, a valid branch triggers a balance query for the
                    ' row's account and branch as at the voucher date. This reloads Acdata for the
                    ' row's account, replacing whatever the last lookup left there.
                    If ChkBalanc.Checked = True Then
                        Clb = DbService1.fDGetbalance(m_Constring, Trim(Module1.RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(Module1.RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch")))), "DB_USER_PLACEHOLDER", "DB_PASSWORD_PLACEHOLDER")
                        AcdataFn.GetAcmas(Trim(Module1.RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode")))), Acdata, DbService1)
                        ' The sign picks the suffix: a balance of -1500 shows its absolute amount
                        ' with " Cr", while 0 or a positive balance shows " Dr".
                        Lblgridbal.Text = Acdata.Acnm + " " + Trim(Module1.TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any error anywhere in validation, including a missing column, rejects the edit.
            e.Valid = False
        End Try
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Dispose closes and releases the form at once.
        Me.Dispose()
    End Sub

    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        ' Dragging the header panel moves the borderless form. MouseDown stores the cursor's
        ' offset from the form's top-left corner.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' The stored offset is kept: with mousex 200, a cursor at X 520 puts the form's Left
            ' at 320.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels are shown only while the box is ticked, matching the check made in
        ' branch validation.
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True

        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False

        End If
    End Sub
    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the search dialog on TxtRc, which writes the picked code back into the box.
            ModuleSrch.m_srchRepMas(TxtRc)
        End If
    End Sub
    Private Sub TxtRc_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' A blank code is accepted. An unknown code cancels validation so focus stays in TxtRc,
        ' and a known one shows its name in Lblrep.
        If Trim(TxtRc.Text) = "" Then Exit Sub
        Repdatafn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST Then
            Lblrep.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub DgvOut_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DgvOut_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged

        Try
            ' Only changes in column index 6 act. A selected row takes its bill amount, formatted
            ' by TransformN, as the adjusted amount. A cleared row zeroes both the adjusted and
            ' discount amounts.
            If e.ColumnIndex = 6 Then
                If Trim(Module1.RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    DgvOut.CurrentRow.Cells("adjamt").Value = Module1.TransformN(Module1.rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops DataGridView from showing its default
    ''' error dialog for bad cell values.
    ''' </summary>
    Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DgvOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        ' Escape sets the Esc flag, re-enables the main and save frames, hides the bill panel and
        ' returns focus to GridView2.
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            Me.GridView2.Focus()
        End If
    End Sub
    Private Sub DgvOut_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click toggles the current row, here tested by the numeric value -1 of the Select
            ' cell. Selecting copies the bill amount into adjamt, and deselecting zeroes adjamt
            ' and disamt.
            If Module1.rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = -1 Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = Module1.TransformN(Module1.rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            ' The column totals are recomputed after each toggle, so they always follow the
            ' selections. Errors, such as having no current row, are ignored.
            Calc_Coltotal2()
        Catch ex As Exception
        End Try


    End Sub

    Private Sub DgvOut_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            ' A double-click does the same toggle, but tests the Select cell's text against
            ' "True".
            If Module1.RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = Module1.TransformN(Module1.rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            Calc_Coltotal2()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub FraOut_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FraOut.Enter

    End Sub
End Class
End Namespace
