' Handles keyboard shortcuts and display tweaks for the entry grid GridView2. F2 copies the
' focused column's value from a source row and, for account and branch columns, looks it up to
' fill dependent cells. F3 runs a search for the focused column and fills the row from the result.
' TxtPc is a scratch text box that carries the code between the grid, the search routines and the
' lookups, while TxtChn and DtpChdt supply cheque details. The display handlers cap the Remark and
' RefNo lengths in the data and number the rows in the first visible column.
Namespace allaNia
Partial Public Class BRMCRVOUXgrid
    Inherits System.Windows.Forms.Form

    Private Sub GridView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        ' Row handle that F2 copies from.
        Dim Prevrow As Integer
        ' Any exception ends the handler with a message, so a failed lookup can leave the row
        ' partly filled.
        Try
            ' .KeyCode = 37 => Left Arrow Key of the keyboard.
            If e.KeyCode = Keys.Left Then
                ' Tag works as a flag: Left sets it to "Y" and Enter clears it; nothing in this
                ' handler reads it.
                GridView2.Tag = "Y"
            End If
            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' Enter also moves focus one cell right with a simulated key press, except when
                ' the focused row handle equals this special value.
                If GridView2.FocusedRowHandle <> -2147483647 Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If
            If e.KeyCode = Keys.F2 Then
                ' The source row is the one above. From row 0 or a negative handle it falls back
                ' to RowCount - 2, so with 5 rows the source is row 3.
                If GridView2.FocusedRowHandle > 0 Then
                    Prevrow = GridView2.FocusedRowHandle - 1
                Else
                    Prevrow = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' Copies the account code from the source row, then routes it through TxtPc so
                    ' the same lookup that F3 uses can run on it.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' An unknown non-empty code jumps to L1 in the F3 branch, which writes the
                    ' code again and repeats the lookup; an empty unknown code leaves the row as
                    ' it is.
                    If Acdata.AcExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            GoTo L1
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        ' Description joins the name and Acpl with one space, so "Cash" and "Main"
                        ' give "Cash Main".
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), (Acdata.Acnm & " " & Acdata.Acpl))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo takes the cheque number only when it is blank, so a typed
                        ' reference survives. ChequeNo and ChequeDt are always overwritten, and
                        ' the date is stored as yyyy-MM-dd text.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    ' An unknown branch code clears Branch. Brid is set only for a found branch
                    ' and otherwise keeps its previous value.
                    If Brdata.BrExists = False Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                ' RefNo and Remark are copied straight from the source row with no lookup.
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("RefNo"))))
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("Remark"))))
                End If
            End If

            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    ' Whatever the search leaves in TxtPc becomes the new account code.
                    m_SrchAcmas(TxtPc, "")
' Shared landing point with F2: it writes the code, refreshes the row and fills the account
' details the same way the F2 branch does.
L1:
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Acdata.AcExists = False Then
                        If Trim(TxtPc.Text) <> "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), (Acdata.Acnm & " " & Acdata.Acpl))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    ' The remark search result is written back to Remark without any lookup.
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    m_SrchPROFIT(TxtPc)
L5:
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' A found profit centre replaces the typed text with the stored Prcod and
                    ' fills Name; a miss keeps the typed text.
                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                    If Profitdata.PrExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clamps Remark to 100 characters and RefNo to 25 by writing the cut value back into the
    ''' underlying row, not just into the display text. The length test uses the trimmed value, but
    ''' the cut keeps the first characters of the untrimmed one, so a 30-character RefNo keeps
    ''' characters 1 to 25. Exceptions are swallowed silently.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.Name = "colRemark" Then
                If Len(Trim(RnullS(e.Value))) > 100 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("Remark"), Mid(RnullS(e.Value), 1, 100))
                End If
            End If
            If e.Column.Name = "colRefNo" Then
                If Len(Trim(RnullS(e.Value))) > 25 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("RefNo"), Mid(RnullS(e.Value), 1, 25))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GridView2_CustomDrawCell(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        ' The first visible column shows a 1-based row number instead of its value, so handle 0
        ' displays 1. Rows with negative handles keep their own text.
        If e.Column.VisibleIndex = 0 Then
            If e.RowHandle >= 0 Then e.DisplayText = e.RowHandle + 1
        End If
    End Sub
End Class
End Namespace
