' Runs the outstanding-bills panel (DgvOut) of a voucher form. Selecting a bill fills its adjusted
' amount from its bill amount, and unselecting it zeros the adjusted and discount amounts. CmdOok
' moves every bill with a nonzero adjusted amount into the voucher: the first bill fills the
' focused GridView2 row and later bills are appended to SpDt. Each moved bill has its stored
' adjustment entry deleted and rewritten under row number t. Both Escape and CmdOok hide FraOut,
' re-enable Framain and Frasave, and return focus to GridView2.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Namespace allaNia
Partial Public Class BRPayvouAdvXgrid
    Inherits System.Windows.Forms.Form

    Private Sub DgvOut_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
		Try
		Catch ex As Exception
		End Try
	End Sub
	Private Sub DgvOut_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
		Try
			' Only edits in column index 6 are handled. The Select cell is compared as text to
			' "True", so a null or false value zeros both amounts.
			If e.ColumnIndex <> 6 Then Return
			If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
				' The bill amount is passed through TransformN with width 15 and m_IDecpos decimal
				' places before it becomes the adjusted amount.
				DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
			Else
				DgvOut.CurrentRow.Cells("adjamt").Value = 0
				DgvOut.CurrentRow.Cells("disamt").Value = 0
			End If
			Return
		Catch ex As Exception
		End Try
	End Sub
	Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
		Try
		Catch ex As Exception
		End Try
	End Sub
	Private Sub DgvOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
		If e.KeyCode = Keys.Escape Then
			' Esc is set before the panel closes without transferring anything.
			Esc = True
			Me.Framain.Enabled = True
			Me.Frasave.Enabled = True
			FraOut.Visible = False
			GridView2.Focus()
		End If
	End Sub
	Private Sub DgvOut_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
		Try
			' A click in column index 13 toggles Select directly, sets or clears the amounts to
			' match, and then recalculates totals with Calc_Coltotal2.
			If DgvOut.CurrentCell.ColumnIndex = 13 Then
				If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = True Then
					DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
					DgvOut.CurrentRow.Cells("adjamt").Value = 0
					DgvOut.CurrentRow.Cells("disamt").Value = 0
				Else
					DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
					DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
				End If
				Call Calc_Coltotal2()
			End If
		Catch ex As Exception
		End Try
	End Sub
	Private Sub FraOut_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FraOut.Enter

	End Sub
    Private Sub CmdOok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOok.Click
		Dim k As Integer, i As Integer = 0, j As Integer, t As Integer, Acid As Double
		Dim Acno As String, cid As String
		' The account code and description come from the focused GridView2 row. GetAcmas then
		' resolves the code to Acid once, and that Acid is used for every transferred bill.
		cid = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description")))
		Acno = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))
		AcdataFn.GetAcmas(Acno, Acdata, Me.DbService1)
		Acid = Acdata.Acid()
		' j starts at the focused row handle and grows by one per transferred bill, so the final
		' focus moves past them. For example, focused row 3 with two bills gives j = 5.
		t = 0 : j = GridView2.FocusedRowHandle : k = 0
		For Each R As DataGridViewRow In Me.DgvOut.Rows()
            ' Only rows with a nonzero adjusted amount are transferred, and i counts them.
            If rnull(R.Cells("adjamt").Value) <> 0 Then
                i = i + 1
                j = j + 1
                BrdataFn.GetBrmas(Trim(RnullS(R.Cells("bc").Value)), Brdata, DbService1)
                ' The first bill overwrites the focused row, and t becomes the focused handle plus
                ' one, so handle 3 gives t = 4.
                If i = 1 Then
                    t = GridView2.FocusedRowHandle() + 1
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(R.Cells("bc").Value))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(R.Cells("Billno").Value))
                    ' A positive adjusted amount goes to DrAmount and a negative one to CrAmount
                    ' as its absolute value. For example, -250 gives DrAmount 0 and CrAmount 250.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), IIf(rnull(R.Cells("adjamt").Value) > 0, rnull(R.Cells("adjamt").Value), 0))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), IIf(rnull(R.Cells("adjamt").Value) < 0, Math.Abs(rnull(R.Cells("adjamt").Value)), 0))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), "SC")
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acid)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDate"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), "Adjusted Bill No." & RnullS(R.Cells("Billno").Value))
                Else
                    ' Later bills are appended with the table's current row count as their first
                    ' value, and t becomes the new count. A table holding 5 rows gets a row
                    ' starting with 5, and t becomes 6.
                    SpDt.Rows.Add(SpDt.Rows.Count, Acno, cid, RnullS(R.Cells("bc").Value), Trim(RnullS(R.Cells("Billno").Value)), _
                    IIf(rnull(R.Cells("adjamt").Value) > 0, rnull(R.Cells("adjamt").Value), 0), IIf(rnull(R.Cells("adjamt").Value) < 0, Math.Abs(rnull(R.Cells("adjamt").Value)), 0), _
                    "Adjusted Bill No." & RnullS(R.Cells("Billno").Value), Format(DtpChdt.Value, "yyyy-MM-dd"), "", "", "", "SC", "", _
                    Acid, 0, Brdata.Brid, TxtChn.Text, Format(DtpChdt.Value, "yyyy-MM-dd"))
                    t = SpDt.Rows.Count
                End If
                ' The stored entry for type "55", this voucher number and row t is removed before
                ' it is written again.
                RctDataFn.DelHashcol("55", Val(Txtvou.Text), t, Me.DbService1)
                ' Since the adjusted amount is nonzero here, the entry is skipped only when the
                ' discount exactly cancels it, for example 100 and -100.
                If rnull(R.Cells("adjamt").Value) + rnull(R.Cells("disamt").Value) <> 0 Then
                    Try
                        ' billdt must be text in dd/MM/yyyy form. A parse or save failure shows
                        ' its message, and the loop goes on to the next bill.
                        RctDataFn.AddMHashcolZENNOMEX("55", Val(Txtvou.Text), CStr(ComputerName()), t, RnullS(R.Cells("billno").Value), Date.ParseExact(Trim(RnullS(R.Cells("billdt").Value)), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(R.Cells("adjamt").Value), rnull(R.Cells("disamt").Value), 0, 0, Acno, RnullS(R.Cells("bc").Value), Acid, Brdata.Brid, RnullS(R.Cells("avtyp").Value), rnull(R.Cells("avno").Value), CInt(rnull(R.Cells("asn").Value)), Me.DbService1)
                    Catch
                        MessageBox.Show(Err.Description)
                    End Try
                End If
            End If
        Next
        Me.FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        ' Totals are recalculated once, after all bills have been written.
        Call Calc_Total()
        GridView2.FocusedRowHandle() = j
        GridView2.RefreshRow(j)
        GridView2.Focus()
    End Sub
End Class
End Namespace
