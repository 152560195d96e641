' Handles the outstanding-bills panel (FraOut) of a voucher form, where bills listed in DgvOut are
' ticked for adjustment against the account on the focused row of GridView2. Clicking or
' double-clicking column 13 toggles a bill's Select flag, which either fills adjamt from billamt
' or clears adjamt and disamt, and then recomputes column totals. Confirming with CmdOok writes
' each adjusted bill into the main voucher grid and refreshes its stored adjustment detail for the
' voucher. Escape closes the panel without writing anything, and both paths re-enable the main and
' save frames.
Namespace allaNia
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the account from the focused GridView2 row and looks it up once, so every adjusted
    ''' bill shares that Acid. Only DgvOut rows with a nonzero adjamt are used. The first such bill
    ''' overwrites the focused row, and each later one is appended to SpDt. A positive adjamt goes
    ''' to the debit column and a negative one to the credit column as its absolute value, so -250
    ''' gives DrAmount 0 and CrAmount 250.
    ''' </summary>
    Private Sub CmdOok_Click(sender As Object, e As EventArgs) Handles CmdOok.Click
        Dim mAc As String, mAcname As String, cnt As Integer, mAcid As Double, i As Integer
        Dim mDat As DataGridViewRow

        mAcname = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description")))
        mAc = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))
        AcdataFn.GetAcmas(mAc, Acdata, DbService1)
        mAcid = Acdata.Acid
        cnt = 0

        ' i advances once per adjusted bill and becomes the focused row at the end. With the focus
        ' on row handle 4 and three adjusted bills, focus ends on handle 7.
        i = GridView2.FocusedRowHandle
        Dim mRw As Integer = 0, mrw1 As Integer

        For Each mDat In DgvOut.Rows
            If rnull(mDat.Cells("adjamt").Value) <> 0 Then
                cnt = cnt + 1 : i = i + 1
                BrdataFn.GetBrmas(Trim(RnullS(mDat.Cells("bc").Value)), Brdata, DbService1)

                If cnt = 1 Then
                    ' mrw1 is the row position used to key the stored adjustment detail. For the
                    ' focused row it is the handle plus one. For appended rows it is SpDt's count
                    ' after the add, so both count from one.
                    mrw1 = GridView2.FocusedRowHandle + 1
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(mDat.Cells("bc").Value))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(mDat.Cells("Billno").Value))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), IIf(rnull(mDat.Cells("adjamt").Value) > 0, rnull(mDat.Cells("adjamt").Value), 0))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), IIf(rnull(mDat.Cells("adjamt").Value) < 0, Math.Abs(rnull(mDat.Cells("adjamt").Value)), 0))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), "SC")
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), mAcid)


                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDate"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), "Adjusted Bill No." & RnullS(mDat.Cells("Billno").Value))
                Else
                    ' The first value is SpDt's count plus one, which serial-numbers the new row.
                    ' The cheque number and date come from the same controls used for the focused
                    ' row.
                    SpDt.Rows.Add(SpDt.Rows.Count + 1, mAc, mAcname, RnullS(mDat.Cells("bc").Value), Trim(RnullS(mDat.Cells("Billno").Value)), _
                                  IIf(rnull(mDat.Cells("adjamt").Value) > 0, rnull(mDat.Cells("adjamt").Value), 0), _
                                  IIf(rnull(mDat.Cells("adjamt").Value) < 0, Math.Abs(rnull(mDat.Cells("adjamt").Value)), 0), _
                                  "Adjusted Bill No." & RnullS(mDat.Cells("Billno").Value), Format(DtpChdt.Value, "yyyy-MM-dd"), _
                                  "", "", "", "SC", "", mAcid, 0, Brdata.Brid, TxtChn.Text, Format(DtpChdt.Value, "yyyy-MM-dd"))
                    mrw1 = SpDt.Rows.Count
                End If

                ' Existing detail for this voucher row is deleted before anything is added, so
                ' confirming the same voucher again replaces earlier entries rather than adding to
                ' them.
                RctDataFn.DelHashcol("70", Val(Txtvou.Text), mrw1, DbService1)

                ' adjamt is already nonzero here, so this test only skips a bill whose discount
                ' cancels it exactly, such as adjamt 100 with disamt -100.
                If rnull(mDat.Cells("adjamt").Value) + rnull(mDat.Cells("disamt").Value) <> 0 Then
                    ' billdt must be text in dd/MM/yyyy form. If parsing or the insert fails, a
                    ' message is shown and the loop goes on with the next bill.
                    Try
                        RctDataFn.AddMHashcolZENNOMEX("70", Val(Txtvou.Text), ComputerName, mrw1, RnullS(mDat.Cells("billno").Value), _
                                                 DateTime.ParseExact(RnullS(mDat.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(mDat.Cells("adjamt").Value), _
                                                 rnull(mDat.Cells("disamt").Value), 0, 0, mAc, RnullS(mDat.Cells("bc").Value), _
                                                 mAcid, Brdata.Brid, RnullS(mDat.Cells("avtyp").Value), rnull(mDat.Cells("avno").Value), _
                                                 CInt(rnull(mDat.Cells("asn").Value)), DbService1)
                    Catch ex As Exception
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            End If
        Next

        FraOut.Visible = False
        Framain.Enabled = True
        ' Totals are recalculated only after all bills have been written into the main grid.
        Frasave.Enabled = True : Calc_Total()
        GridView2.FocusedRowHandle = i : GridView2.RefreshRow(i) : GridView2.Focus()
    End Sub

    Private Sub DgvOut_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When column 6 changes, a selected row gets adjamt from TransformN of billamt and an
    ''' unselected row has adjamt and disamt set to zero. Errors are swallowed.
    ''' </summary>
    Private Sub DgvOut_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try

            If e.ColumnIndex = 6 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0 : DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Because this handler is attached and its body is empty, DataGridView does not show its
    ''' default data-error dialog for bad cell values.
    ''' </summary>
    Private Sub DgvOut_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Escape sets the Esc flag and closes the panel without writing anything to GridView2 or the
    ''' stored detail.
    ''' </summary>
    Private Sub DgvOut_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvOut.KeyDown
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            GridView2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A click on column 13 toggles the current row. Clearing the selection also zeroes adjamt and
    ''' disamt, so the row is skipped when confirming. Setting it fills adjamt from billamt.
    ''' </summary>
    Private Sub DgvOut_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvOut.MouseClick
        Try

            If DgvOut.CurrentCell.ColumnIndex = 13 Then
                If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = True Then
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0 : DgvOut.CurrentRow.Cells("disamt").Value = 0
                Else
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                End If
                Calc_Coltotal2()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the single-click toggle, but here the Select value is compared as the text
    ''' "True".
    ''' </summary>
    Private Sub DgvOut_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            If DgvOut.CurrentCell.ColumnIndex = 13 Then
                If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0 : DgvOut.CurrentRow.Cells("disamt").Value = 0
                Else
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                End If
                Calc_Coltotal2()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FraOut_Enter(sender As Object, e As EventArgs) Handles FraOut.Enter

    End Sub
End Class
End Namespace
