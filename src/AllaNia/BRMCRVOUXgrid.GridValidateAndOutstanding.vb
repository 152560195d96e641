' Validates in-cell edits on a DevExpress grid of voucher lines, and runs a second,
' outstanding-bills DataGridView panel, along with the form's custom header buttons and dragging.
' Account, profit-centre and branch cells are each looked up through a data function that fills a
' shared record (Acdata, Profitdata, Brdata). When the code is unknown, a search dialog opens that
' reads and writes the TxtPc text box, and the picked code is fed back through the same lookup. In
' the outstanding panel, selecting a bill copies its bill amount into the adjusted amount, and
' Calc_Coltotal2 then recomputes the totals. The three header mouse handlers share the drag,
' mousex and mousey fields.
Imports System.Data.SqlClient
Namespace allaNia
Partial Public Class BRMCRVOUXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the colAcCode, colPCentre and colBranch columns are checked, and edits in any other
    ''' column pass through. Each check sits in its own Do loop, so that after a search returns a
    ''' code, Continue Do re-runs the lookup with that code as e.Value. Exit Do skips to the next
    ''' column's block when the column does not match, and Exit Sub ends the handler once a column
    ''' is handled.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim rowhandle As Double = 0
        ' Any exception in the lookups is swallowed, and the edit is then marked invalid.
        Try
            Do
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    Try
                        ' A lone "." in the account cell moves focus to the narration box and
                        ' returns without validating or changing the row.
                        If Trim(RnullS(e.Value)) = "." Then
                            Me.TxtNar.Focus()
                            Exit Sub
                        End If
                    Catch ex As Exception
                    End Try
                    LblError.Text = ""
                    ' A line account equal to the header account in TxtCode is rejected, so a
                    ' voucher cannot post against its own code.
                    If Trim(RnullS(e.Value)) = Trim(TxtCode.Text) Then
                        e.ErrorText = "Duplicate Code"
                        Me.LblError.Text = "Duplicate Code"
                        e.Valid = False
                        Exit Sub
                    End If
                    ' TxtPc is seeded with the typed code because the search dialog takes its
                    ' starting text from it and writes the chosen code back into it.
                    TxtPc.Text = Trim(RnullS(e.Value))
                    ' GetAcmas fills Acdata, and AcExists reports whether the code was found.
                    AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                    If Acdata.AcExists = False Then
                        ModuleSrch.m_SrchAcmas(TxtPc, "")
                        ' A non-blank TxtPc after the search means the user picked an account, so
                        ' the loop repeats and the lookup succeeds this time.
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            GridView2.RefreshData()
                            e.Value = Me.TxtPc.Text
                            Continue Do
                        Else
                            ' A cancelled search leaves TxtPc blank, so the cell is cleared and
                            ' the edit is refused.
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                    Else
                        ' On a match the row receives the code, the name joined with Acpl, the
                        ' unit type and the id. RefNo is filled from the cheque number only when
                        ' it is empty, so a reference the user typed survives.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)

                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), (Acdata.Acid))
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        ' ChequeNo and ChequeDt are always overwritten from the header controls,
                        ' with the date stored as yyyy-MM-dd text.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                    Exit Sub
                End If
                Exit Do
            Loop
            Do
                ' Profit centre follows the same lookup, search and retry pattern, using
                ' Get_Profit and PrExists, and copies the code, name and id into the row on a
                ' match.
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = Trim(RnullS(e.Value))
                    ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                    If Profitdata.PrExists = False Then
                        ModuleSrch.m_SrchPROFIT(TxtPc)
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                            GridView2.RefreshData()
                            e.Value = Me.TxtPc.Text
                            Continue Do
                        Else
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                            TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), (Profitdata.Prcod))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), (Profitdata.Prnm))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), (Profitdata.Prid))

                    End If
                    Exit Sub
                End If
                Exit Do
            Loop
            Do
                ' Branch follows the same pattern, using GetBrmas and BrExists. After a match or a
                ' successful retry it can also show the running balance.
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    Me.TxtPc.Text = Trim(RnullS(e.Value))
                    BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                    If Brdata.BrExists = False Then
                        ModuleSrch.m_SrchBranch(TxtPc, "")
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                            GridView2.RefreshData()
                            e.Value = Me.TxtPc.Text
                            Continue Do
                        Else
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                            TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), (Brdata.Brcod))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), (Brdata.Brid))
                    End If
                    ' The balance is fetched for the row's account and branch as of dtpdt. Its
                    ' magnitude goes through TransformN and is suffixed Cr when negative,
                    ' otherwise Dr. For example, a Clb of -1500 shows the magnitude 1500 followed
                    ' by Cr.
                    If Me.ChkBalanc.Checked = True Then
                        Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                        ' Acdata is reloaded for this row's account code because it may still hold
                        ' whichever account was looked up last.
                        AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                        Lblgridbal.Text = (Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, ""))) + IIf(Clb < 0, " Cr", " Dr")
                    End If
                    Exit Sub
                End If
                Exit Do
            Loop

        Catch Ex As Exception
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
        ' Disposing the form closes it, because the form has its own header buttons in place of
        ' the standard title bar.
        Me.Dispose()
    End Sub
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True  'mouse is down on the header panel, so allow drag
        ' The cursor's offset from the form's top-left corner is kept so that MouseMove can move
        ' the form without it jumping under the pointer.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' The form is moved only while drag is set, which is between MouseDown and MouseUp on
            ' the header panel.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False ' Stop dragging the form
    End Sub
    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged
    End Sub
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels are shown or hidden together; the grid balance label is filled only
        ' while this box is checked.
        If ChkBalanc.Checked = True Then
            Me.LblCashbal.Visible = True
            Me.Lblgridbal.Visible = True
        Else
            Me.LblCashbal.Visible = False
            Me.Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub DgvOut_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' Only changes in column index 6 react. When the row's Select cell reads True, the
            ' adjusted amount becomes the bill amount; otherwise the adjusted and discount amounts
            ' reset to 0.
            If e.ColumnIndex = 6 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event at all stops the DataGridView from showing its default data-error
    ''' dialog, so bad cell values are silently ignored.
    ''' </summary>
    Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        ' Escape closes the outstanding panel, re-enables the main and save frames, and returns
        ' focus to the voucher grid. Esc is set to record that the panel was left this way.
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Me.Framain.Enabled = True
            Me.Frasave.Enabled = True
            Me.FraOut.Visible = False
            Me.GridView2.Focus()
        End If
    End Sub

    Private Sub DgvOut_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click toggles the row's selection. A value of -1 is the numeric form Visual Basic
            ' gives True, so a checked row is unchecked and its amounts zeroed, and any other
            ' value checks the row and copies its bill amount.
            If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = -1 Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            ' Totals are recomputed after every toggle so that the summary follows the adjusted
            ' amounts.
            Calc_Coltotal2()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DgvOut_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            ' A double-click toggles the row the same way, but it tests Select as the text "True"
            ' instead of the number -1.
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            Calc_Coltotal2()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FraOut_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FraOut.Enter

    End Sub
End Class
End Namespace
