' Lets the user pick outstanding bills in DgvOut and turns each bill with a non-zero adjusted
' amount into voucher lines in GridView2. The first such bill overwrites the focused grid row and
' later bills are appended to SpDt. Each bill is also recorded through RctDataFn under voucher
' type "50" and the voucher number in Txtvou, keyed by a row index. Ticking a bill fills its
' adjusted amount from the bill amount, and unticking clears it. Confirming or pressing Escape
' hides FraOut and re-enables the main and save frames.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports Microsoft.Office.Interop
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Linq
Namespace allaNia
Partial Public Class BRRctvouAdvXgrid
    Inherits System.Windows.Forms.Form

    Private Sub CmdOok_Click(sender As Object, e As EventArgs) Handles CmdOok.Click
        Dim adjval As Double
        Dim daccode, dpart As String
        Dim I As Integer
        Dim rowid As Integer
        Dim TxtointNext As Integer
        Dim dgr As DataGridViewRow

        dpart = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Description")))

        daccode = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("AcCode")))
        ' GetAcmas fills Acdata for the focused row's account code, and Acid is then held in
        ' adjval and written to the Acid column and the hash record.
        AcdataFn.GetAcmas(daccode, Acdata, DbService1)
        adjval = Acdata.Acid
        I = 0
        rowid = 0
        rowid = GridView2.FocusedRowHandle
        For Each dgr In DgvOut.Rows
            If rnull(dgr.Cells("adjamt").Value) <> 0 Then
                I = I + 1
                rowid = rowid + 1
                ' Brdata is refilled per bill, so Brid always matches that bill's branch code.
                BrdataFn.GetBrmas(Trim(RnullS(dgr.Cells("bc").Value)), Brdata, DbService1)
                If I = 1 Then
                    ' For the first bill the record index is the focused handle plus one.
                    TxtointNext = GridView2.FocusedRowHandle + 1
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Branch"), RnullS(dgr.Cells("bc").Value))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("RefNo"), RnullS(dgr.Cells("Billno").Value))
                    ' Negative adjustments go to DrAmount as their absolute value and positive
                    ' ones to CrAmount, so -250 gives Dr 250, Cr 0, and 300 gives Dr 0, Cr 300.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("DrAmount"), IIf(rnull(dgr.Cells("adjamt").Value) < 0, Math.Abs(rnull(dgr.Cells("adjamt").Value)), 0))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("CrAmount"), IIf(rnull(dgr.Cells("adjamt").Value) > 0, rnull(dgr.Cells("adjamt").Value), 0))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Untyp"), "SD")
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Acid"), adjval)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Brid"), Brdata.Brid)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("ChequeNo"), Trim(TxtChn.Text))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("ChequeDate"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns.Item("Remark"), "Adjusted Bill No." & RnullS(dgr.Cells("Billno").Value))
                Else
                    ' Appended rows repeat the focused row's account code and description. The
                    ' first value is read from the row count before the add.
                    SpDt.Rows.Add(SpDt.Rows.Count - 1, daccode, dpart, RnullS(dgr.Cells("bc").Value), Trim(RnullS(dgr.Cells("Billno").Value)), IIf(rnull(dgr.Cells("adjamt").Value) < 0, Math.Abs(rnull(dgr.Cells("adjamt").Value)), 0), IIf(rnull(dgr.Cells("adjamt").Value) > 0, rnull(dgr.Cells("adjamt").Value), 0), "Adjusted Bill No." & RnullS(dgr.Cells("Billno").Value), Format(DtpChdt.Value, "yyyy-MM-dd"), "", "", "", "SD", "", adjval, 0, Brdata.Brid, TxtChn.Text, Format(DtpChdt.Value, "yyyy-MM-dd"))
                    ' After the add, the index equals the new row count, which is the row's
                    ' 1-based position.
                    TxtointNext = SpDt.Rows.Count
                End If
                ' Any record already stored at this index is deleted before the new one is added.
                RctDataFn.DelHashcol("50", Val(Txtvou.Text), TxtointNext, DbService1)
                ' adjamt is already non-zero here, so this sum is zero only when disamt cancels it
                ' exactly.
                If rnull(dgr.Cells("adjamt").Value) + rnull(dgr.Cells("disamt").Value) <> 0 Then
                    Try
                        RctDataFn.AddMHashcolZENNOMEX("50", Val(Txtvou.Text), ComputerName(), TxtointNext, RnullS(dgr.Cells("billno").Value), dgr.Cells("billdt").Value, rnull(dgr.Cells("adjamt").Value), rnull(dgr.Cells("disamt").Value) _
                                                            , 0.0#, 0.0#, daccode, RnullS(dgr.Cells("bc").Value), adjval, Brdata.Brid, RnullS(dgr.Cells("avtyp").Value), rnull(dgr.Cells("avno").Value), rnull(dgr.Cells("asn").Value), DbService1)
                    Catch ex As Exception
                        ' A failed add is reported and the loop carries on with the next bill.
                        MessageBox.Show(Err.Description)
                    End Try

                End If
            End If
        Next
        FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        ' Totals are recalculated only after all lines are written, so they include the new
        ' amounts.
        Calc_Total()
        GridView2.FocusedRowHandle = rowid
        GridView2.RefreshRow(rowid)
        GridView2.Focus()
    End Sub

    Private Sub DgvOut_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub DgvOut_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' Only changes in column 6 act. A ticked Select sets adjamt to billamt formatted by
            ' TransformN to m_IDecpos decimals, and an unticked one clears both adjamt and disamt.
            If e.ColumnIndex = 6 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    DgvOut.CurrentRow.Cells("adjamt").Value = Module1.TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the DataGridView from showing its default
    ''' error dialog for bad cell values.
    ''' </summary>
    Private Sub DgvOut_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub DgvOut_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvOut.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the panel without writing any voucher lines. It sets Esc and returns
            ' focus to GridView2.
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            GridView2.Focus()
        End If
    End Sub

    Private Sub DgvOut_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click in column 13 toggles Select directly and fills or clears the amounts the
            ' same way as the value-change handler.
            If DgvOut.CurrentCell.ColumnIndex = 13 Then
                If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = True Then
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                Else
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                    DgvOut.CurrentRow.Cells("adjamt").Value = Module1.TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                End If
            End If
            ' Column totals are recalculated after every click, not only toggles.
            Calc_Coltotal2()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub FraOut_Enter(sender As Object, e As EventArgs) Handles FraOut.Enter
    End Sub
End Class
End Namespace
