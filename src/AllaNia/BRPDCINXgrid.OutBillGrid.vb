' Handles the outstanding-bill panel (FraOut, DgvOut), where bills are ticked against the account
' on the focused GridView2 line. Ticking a bill in column 13 toggles its Select flag, fills or
' clears adjamt and recomputes the panel totals through Calc_Coltotal2. Confirming with CmdOok
' moves every bill with a non-zero adjamt into voucher lines and records each adjustment under
' voucher type "65". Escape closes the panel without posting. Both exits re-enable Framain and
' Frasave and return focus to GridView2.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports DevExpress.Dashboard.Extensibility
Imports DevExpress.XtraEditors

Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    Private Sub CmdOok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOok.Click
        Dim ckdesc As String
        Dim ckAcCode As String

        Dim AcId As Double


        ' The account code and description come from the focused voucher line, so that line must
        ' hold the account before the panel is confirmed; AcId is then taken from the record that
        ' GetAcmas fills into Acdata.
        ckdesc = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description")))
        ckAcCode = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))

        AcdataFn.GetAcmas(ckAcCode, Acdata, DbService1)
        AcId = Acdata.Acid
        Dim Smlno As Integer = 0
        Dim k As Integer
        Dim Srno As Integer
        Dim Fsrno As Integer
        ' Fsrno counts forward once per adjusted bill. Focus lands on that handle at the end, e.g.
        ' focused handle 2 with three adjusted bills gives 5.
        Srno = GridView2.FocusedRowHandle
        Fsrno = Srno
        k = 0
        For Each rw As DataGridViewRow In DgvOut.Rows
            ' Bills left at a zero adjustment produce no voucher line and no adjustment record.
            If rnull(rw.Cells("adjamt").Value) = 0 Then Continue For
            Smlno = Smlno + 1
            Fsrno = Fsrno + 1
            BrdataFn.GetBrmas(Trim(RnullS(rw.Cells("bc").Value)), Brdata, DbService1)
            ' The first adjusted bill overwrites the focused line itself. Each later bill is
            ' appended to SpDt with the same account code and description.
            If Smlno = 1 Then
                Srno = GridView2.FocusedRowHandle + 1

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(rw.Cells("bc").Value))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(rw.Cells("Billno").Value))

                ' The sign of adjamt picks the side. For example, -150 gives DrAmount 150 and
                ' CrAmount 0, while 200 gives DrAmount 0 and CrAmount 200.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), IIf(rnull(rw.Cells("adjamt").Value) < 0, Math.Abs(rnull(rw.Cells("adjamt").Value)), 0))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), IIf(rnull(rw.Cells("adjamt").Value) > 0, rnull(rw.Cells("adjamt").Value), 0))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), "SD")

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), AcId)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDate"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), "Adjusted Bill No." + RnullS(rw.Cells("Billno").Value))

            Else

                ' The first column is SpDt.Rows.Count + 1, so after the add SpDt.Rows.Count equals
                ' that new serial. The next line stores it in Srno to key this bill's adjustment
                ' record.
                SpDt.Rows.Add(SpDt.Rows.Count + 1, ckAcCode, ckdesc,
                                RnullS(rw.Cells("bc").Value),
                                   Trim(RnullS(rw.Cells("Billno").Value)),
                                      IIf(rnull(rw.Cells("adjamt").Value) < 0, Math.Abs(rnull(rw.Cells("adjamt").Value)), 0),
                                   IIf(rnull(rw.Cells("adjamt").Value) > 0, rnull(rw.Cells("adjamt").Value), 0),
                                   "Adjusted Bill No." + RnullS(rw.Cells("Billno").Value),
                                   Format(DtpChdt.Value, "yyyy-MM-dd"), "", "", "", "SD", "", AcId, 0, Brdata.Brid, TxtChn.Text, Format(DtpChdt.Value, "yyyy-MM-dd"))

                Srno = SpDt.Rows.Count
            End If

            ' Any earlier adjustment under this voucher number and serial is removed first, so
            ' confirming again replaces the entry rather than adding a second one. It is removed
            ' even when adjamt plus disamt comes to zero and nothing new is written.
            RctDataFn.DelHashcol("65", Val(Txtvou.Text), Srno, DbService1)
            If rnull(rw.Cells("adjamt").Value) + rnull(rw.Cells("disamt").Value) <> 0 Then
                Try
                    ' billdt must be text in dd/MM/yyyy form. If parsing or the insert throws, the
                    ' message is shown, this bill gets no record, and the loop continues with the
                    ' next bill.
                    RctDataFn.AddMHashcolZENNOMEX("65", Val(Txtvou.Text), ComputerName(), Srno,
                          RnullS(rw.Cells("billno").Value), DateTime.ParseExact(RnullS(rw.Cells("billdt").Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), rnull(rw.Cells("adjamt").Value), rnull(rw.Cells("disamt").Value),
                                0, 0, ckAcCode, RnullS(rw.Cells("bc").Value), AcId, Brdata.Brid,
                              RnullS(rw.Cells("avtyp").Value),
                              rnull(rw.Cells("avno").Value), rnull(rw.Cells("asn").Value), DbService1)
                Catch ex As Exception
                    MessageBox.Show(Err.Description)
                End Try
            End If
        Next
        FraOut.Visible = False
        Framain.Enabled = True
        Frasave.Enabled = True
        ' The voucher totals are recomputed only after all new lines exist.
        Calc_Total()
        GridView2.FocusedRowHandle = Fsrno
        GridView2.RefreshRow(Fsrno)
        GridView2.Focus()


    End Sub


    Private Sub DgvOut_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Column 6 is watched here. A Select value reading "True" copies billamt into adjamt,
    ''' formatted to m_IDecpos decimals by TransformN, and anything else zeroes both adjamt and
    ''' disamt. Errors are swallowed.
    ''' </summary>
    Private Sub DgvOut_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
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
    ''' Handling this event at all keeps DataGridView from showing its default error dialog, and the
    ''' empty body then discards the error.
    ''' </summary>
    Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub



    Private Sub DgvOut_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Esc is set so other code can tell the panel was cancelled. No voucher lines or
            ' adjustment records are written on this path.
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            GridView2.Focus()

        End If
    End Sub

    Private Sub DgvOut_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click in column 13 toggles the bill. The current Select value is compared with -1,
            ' the numeric value of True in Visual Basic. Unselecting clears both amounts,
            ' selecting fills adjamt from billamt, and the panel totals are then refreshed.
            If DgvOut.CurrentCell.ColumnIndex = 13 Then
                If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = -1 Then
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                Else
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                End If
                Calc_Coltotal2()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DgvOut_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try

            ' Same toggle as the single click, except that Select is tested as the text "True"
            ' rather than as a number.
            If DgvOut.CurrentCell.ColumnIndex = 13 Then
                If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                Else
                    DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                End If
                Calc_Coltotal2()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FraOut_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FraOut.Enter
    End Sub

End Class
End Namespace
