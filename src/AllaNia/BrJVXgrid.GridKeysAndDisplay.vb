' Handles keyboard shortcuts and cell display for the GridView2 entry grid: F2 copies a field from
' the row above, F3 opens a search and writes its result back, F8 fetches outstanding bills for
' the focused account, and Enter moves on one cell. Account, branch and profit-centre codes put in
' a cell are checked with AcdataFn, BrdataFn and ProfitDataFn, whose results arrive in the shared
' Acdata, Brdata and Profitdata objects and fill the related columns. The form-level text box
' TxtPc carries each value between the grid, the search routines and the lookups. Display events
' clip long Remark and RefNo values in the data itself and number the rows in the first visible
' column.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Namespace allaNia
Partial Public Class BrJVXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each key has its own If block, so a press runs only the branch for its key code. Any
    ''' exception is caught and ignored, so a failing lookup ends the handler with no message and
    ''' leaves the cells already written.
    ''' </summary>
    Private Sub GridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView2.KeyDown
        Try
            Dim rowno As Integer

            ' Tag works as a flag: Left sets it to "Y" and Enter clears it. Nothing in this file
            ' reads it.
            If e.KeyCode = Keys.Left Then
                GridView2.Tag = "Y"
            End If

            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' On an existing row, Enter is followed by a Right arrow keystroke so focus moves
                ' to the next cell. On the new-item row the grid handles Enter by itself.
                If GridView2.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If

            ' Picks the source row for copying. It is the row above, or RowCount - 2 when the
            ' focused handle is 0 or negative, as on the new-item row. Example: focused row 3
            ' copies from row 2, and focused row 0 with RowCount 5 copies from row 3.
            If e.KeyCode = Keys.F2 Then
                If GridView2.FocusedRowHandle > 0 Then
                    rowno = GridView2.FocusedRowHandle - 1
                Else
                    rowno = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The copied code goes through TxtPc so the same text can be written back and
                    ' looked up.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(rowno, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' GetAcmas fills Acdata. An unknown code that is not blank stays as typed. A
                    ' known code replaces the cell with Accod, sets Description to Acnm and Acpl
                    ' joined by a space, and sets Untyp and Acid.
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Acdata.AcExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            ' Control jumps to label 10 in the F3 branch, which writes TxtPc back,
                            ' refreshes the row and repeats the lookup. The F2 checks for other
                            ' columns are skipped, and they could not match because the focused
                            ' column is colAcCode.
                            GoTo 10
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                    End If
                End If


                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(rowno, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    ' An unknown branch blanks the Branch cell. Brid is written only for a found
                    ' branch, so an earlier Brid value stays when the lookup fails.
                    If Brdata.BrExists = False Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If

                End If

                ' RefNo and Remark are copied as they are, with no lookup.
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(rowno, GridView2.Columns("RefNo"))))
                End If

                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(rowno, GridView2.Columns("Remark"))))
                End If

            End If

            ' Each search routine gets TxtPc loaded with the current cell text. Whatever TxtPc
            ' holds afterwards is written to the cell, so a search that leaves TxtPc unchanged
            ' writes back the same value.
            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    m_SrchAcmas(TxtPc, "")
10:                 GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' Label 10 above also brings the F2 account copy to this lookup. An unknown
                    ' code that is not blank stays as typed, and a known one fills Description,
                    ' Untyp and Acid.
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Acdata.AcExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                    End If
                End If

                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If

                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    m_SrchPROFIT(TxtPc)

                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' A found profit centre replaces the cell with Prcod and fills Name. An
                    ' unknown code that is not blank stays as typed.
                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, Me.DbService1)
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


            ' Bills are fetched only when Boutstanding is on and Branch is blank, so the Branch
            ' argument below is always an empty string. Untyp "SD" goes to Get_OutBills and "SC"
            ' to Get_OutPAYBills, and any other type does nothing. Billrow keeps the account row,
            ' and the first argument is the handle of the row after it.
            If e.KeyCode = Keys.F8 Then
                If m_Sysc.Boutstanding And Len(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch")))) = 0 Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Untyp"))) = "SD" Then
                        Billrow = GridView2.FocusedRowHandle
                        Get_OutBills(GridView2.FocusedRowHandle + 1, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Acid")), 0)
                    ElseIf Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Untyp"))) = "SC" Then
                        Billrow = GridView2.FocusedRowHandle
                        Get_OutPAYBills(GridView2.FocusedRowHandle + 1, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Acid")), 0)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.Name = "colRemark" Then
                ' Clips the stored value as well as the text shown. A remark longer than 100
                ' characters after trimming is cut to its first 100 characters and written back to
                ' its row. The test trims but Mid cuts the untrimmed text, so leading spaces count
                ' among the 100 kept. Example: a 130-character remark keeps characters 1 to 100.
                If Len(Trim(RnullS(e.Value))) > 100 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("Remark"), Mid(RnullS(e.Value), 1, 100))
                End If
            End If

            If e.Column.Name = "colRefNo" Then
                ' RefNo is clipped the same way at 25 characters. For example, a 30-character
                ' reference keeps characters 1 to 25.
                If Len(Trim(RnullS(e.Value))) > 25 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("RefNo"), Mid(RnullS(e.Value), 1, 25))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        ' The first visible column shows a 1-based row number, so handle 0 displays 1 and handle 4
        ' displays 5. Negative handles, such as the new-item row, keep their own text.
        If e.Column.VisibleIndex = 0 Then
            If Not e.RowHandle < 0 Then
                e.DisplayText = e.RowHandle + 1
            End If
        End If
    End Sub
End Class
End Namespace
