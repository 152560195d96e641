' Handles cell editing for two grids on this form: the DevExpress view GridView2 and the WinForms
' grid DgvOut. When an account, profit-centre or branch code is committed in GridView2, the code
' is looked up through DbService1 and the focused row's related columns are filled; if the code is
' not found, a search helper is opened and returns its choice through the text box TxtPc. In
' DgvOut, clicking a row toggles its Select flag. A selected row gets adjamt set to the formatted
' billamt, an unselected row gets adjamt and disamt set to zero, and Calc_Coltotal2 then
' recomputes the totals. Escape in DgvOut hides FraOut and gives control back to GridView2, and
' dragging the header panel moves the form.
Imports DevExpress.DataAccess.Excel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid


Namespace allaNia
Partial Public Class BRJVMCRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Branches on the focused column's name. TxtPc is shared scratch state for the three lookups.
    ''' Each lookup follows the same pattern: try a direct master lookup first, and on a miss open a
    ''' search. A non-blank pick is written into the cell and accepted. A blank result clears the
    ''' cell and sets e.Valid to False, which keeps the editor open.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor

        Dim BilAmt As Double = 0
        Try

            If GridView2.FocusedColumn.Name = "colAcCode" Then
                Try
                    ' A lone "." in the account cell moves focus to TxtNar and leaves without a
                    ' lookup. Errors in this check are swallowed so the lookup still runs.
                    If Trim(RnullS(e.Value)) = "." Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try
                ' TxtPc is seeded with the typed code, and the code reads TxtPc again after the
                ' search helper returns to learn what was picked.
                TxtPc.Text = Trim(RnullS(e.Value))
                ' GetAcmas fills the shared Acdata, and AcExists tells whether the code matched an
                ' account.
                AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                If Acdata.AcExists = False Then
                    m_SrchAcmas(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        ' After a search pick, only AcCode is set and the method returns, so
                        ' Description, Untyp and Acid are left as they were.
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If
                    Exit Sub
                End If
                ' On a direct match, the master's code replaces the typed text, and Description
                ' becomes the name and Acpl joined by one space.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                ' RefNo is defaulted from TxtChn only when it is blank, so a reference already
                ' entered is kept. ChequeNo is always overwritten.
                If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                ' The cheque date is stored as year-month-day text, not as a date value.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                ' Get_Profit fills the shared Profitdata, and PrExists reports whether the
                ' profit-centre code matched.
                ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                If Profitdata.PrExists = False Then
                    m_SrchPROFIT(TxtPc)
                    If Trim(TxtPc.Text) <> "" Then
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
                    Exit Sub
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)
            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                ' GetBrmas fills the shared Brdata, and BrExists reports whether the branch code
                ' matched.
                BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                If Brdata.BrExists = False Then
                    m_SrchBranch(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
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
                    Exit Sub
                End If
                ' A valid branch that equals the header branch in TxtBc is rejected with a
                ' message, and the editor stays open.
                If Trim(RnullS(e.Value)) = Trim(TxtBc.Text) Then
                    MsgBox("Invalid Branch code")
                    e.Valid = False
                    Exit Sub
                Else
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)

                    ' With balances shown, the closing balance is fetched for the row's account
                    ' and branch as of dtpdt. It is fetched only after the branch is committed,
                    ' because both codes are needed.
                    If ChkBalanc.Checked = True Then
                        Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                        ' Acdata is reloaded for the row's account because the shared record may
                        ' hold a different account by now, and its name heads the label.
                        AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                        ' The sign of Clb sets the suffix, and the absolute value is formatted to
                        ' width 13 with m_IDecpos decimals. For example, Clb = -250 shows 250
                        ' followed by " Cr", and Clb = 250 or 0 shows " Dr".
                        Lblgridbal.Text = Acdata.Acnm + " " & Trim(TransformN(System.Math.Abs(Clb), 13, m_IDecpos, True, "")) & IIf(Clb < 0, " Cr", " Dr")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception in the lookups is shown, and the edit is rejected.
            MsgBox(ex.Message)
            e.Valid = False
        End Try

    End Sub

    Private Sub BtnHeaderMin_Click(sender As System.Object, e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As System.Object, e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnHeaderClose.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so that the grab point stays
    ''' under the cursor while dragging.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove

        If drag Then
            ' For example, with the cursor at X 500 and Left at 300, mousex is 200. Moving the
            ' cursor to X 550 then sets Left to 350.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub
    ''' <summary>
    ''' Both balance labels are shown only while ChkBalanc is checked. Lblgridbal is filled during
    ''' branch validation.
    ''' </summary>
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub
    Private Sub DgvOut_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' Reacts only to the column at index 6, and reads Select as the text "True".
            If e.ColumnIndex <> 6 Then Exit Sub
            If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then

                ' A selected bill gets its full billamt as the adjusted amount, formatted to width
                ' 15 with m_IDecpos decimals.
                DgvOut.Rows(e.RowIndex).Cells("adjamt").Value = TransformN(rnull(DgvOut.Rows(e.RowIndex).Cells("billamt").Value), 15, m_IDecpos, True, "")
            Else
                DgvOut.Rows(e.RowIndex).Cells("adjamt").Value = 0
                DgvOut.Rows(e.RowIndex).Cells("disamt").Value = 0
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub DgvOut_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DgvOut_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        ' Escape closes the outstanding panel, re-enables the main and save frames, and sets the
        ' Esc flag before returning focus to GridView2.
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            GridView2.Focus()

        End If

    End Sub

    Private Sub DgvOut_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try

            ' A click inverts the current row's Select flag. Deselecting zeroes adjamt and disamt,
            ' and selecting copies billamt into adjamt.
            If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = True Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            ' Totals are recomputed after each toggle so they match the selected rows.
            Calc_Coltotal2()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The single click has already toggled the row, so a double click re-applies that state,
    ''' reading Select as the text "True".
    ''' </summary>
    Private Sub DgvOut_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            ' Any Select value other than the text "True", including null, clears adjamt and
            ' disamt.
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) <> "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            ' Totals are recomputed here as they are after a single click.
            Calc_Coltotal2()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FraOut_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FraOut.Enter

    End Sub
End Class
End Namespace
