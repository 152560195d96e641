' Handles keyboard shortcuts, cell length limits and row numbering for the GridView2 entry grid.
' Shortcut keys fill cells in the focused row in two ways: by copying the value from the row above
' (F2), or by running a search routine (F3). Either way the code goes through the TxtPc text box,
' which serves as a shared scratch buffer between the grid, the search routines and the AcdataFn,
' BrdataFn or ProfitDataFn lookups, whose results are written back into the row. F8 passes the
' focused row to Get_OutBills, and the two custom handlers cut over-long text and number the rows.
Imports DevExpress.XtraGrid

Namespace allaNia
Partial Public Class BRRctvouAdvXgrid
    Inherits System.Windows.Forms.Form

    Private Sub GridView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Try
            ' Row the F2 copy reads from; set only inside the F2 branch.
            Dim Prevrow As Integer

            ' Left stores "Y" in the view's Tag and Enter clears it, so other code can tell which
            ' key last moved focus.
            If e.KeyCode = Keys.Left Then GridView2.Tag = "Y"
            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' Enter moves to the next cell by sending a Right arrow, except on the new-item
                ' row.
                If GridView2.FocusedRowHandle <> GridControl.NewItemRowHandle Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If
            ' F2 copies the focused column's value from the row above into the focused row.
            If e.KeyCode = Keys.F2 Then
                ' For example, a focused handle of 3 copies from row 2. Handle 0 or below copies
                ' from RowCount - 2, so with 5 rows it reads row 3.
                If GridView2.FocusedRowHandle > 0 Then
                    Prevrow = GridView2.FocusedRowHandle - 1
                Else
                    Prevrow = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("AcCode"))))
                    ' The copied code is routed through TxtPc so that it takes the same account
                    ' lookup as the F3 search.
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' An unknown non-empty code jumps to label 997 inside the F3 branch, which
                    ' writes the code back and runs the lookup again. An empty code falls through
                    ' with nothing more filled in.
                    If Not Acdata.AcExists Then
                        If Not (Trim(TxtPc.Text) = "") Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            GoTo 997
                        End If
                    Else
                        ' A found account fills code, description (name and Acpl joined by a
                        ' space), Untyp and Acid.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo is taken from TxtChn only when the cell is blank, so a value
                        ' already entered is kept.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    ' An unknown branch code is blanked, and Brid is set only when the branch
                    ' exists.
                    If Not Brdata.BrExists Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("RefNo"))))
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(Prevrow, GridView2.Columns("Remark"))))
                End If
            End If
            ' F3 loads the cell into TxtPc, opens the matching search, and writes the chosen value
            ' back.
            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    Call m_SrchAcmas(TxtPc, "")
997:
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Not Acdata.AcExists Then
                        If Not (Trim(TxtPc.Text) = "") Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                    End If
                End If

                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    Call m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    Call m_SrchPROFIT(TxtPc)
                    ' Both branches leave the loop, so its body runs exactly once.
                    Do
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshRow(GridView2.FocusedRowHandle)
                        ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                        If Not Profitdata.PrExists Then
                            ' A profit centre not found keeps the typed text, and Name is not
                            ' changed.
                            If Not (Trim(TxtPc.Text) = "") Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                            Exit Do
                        Else
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                            Exit Do
                        End If
                    Loop
                End If
            End If
            ' F8 lists outstanding bills only when m_Sysc.Boutstanding is set, the row has no
            ' branch, and Untyp is "SD".
            If e.KeyCode = Keys.F8 Then
                If m_Sysc.Boutstanding And Len(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch")))) = 0 Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Untyp"))) = "SD" Then
                        ' Billrow keeps the focused handle so later code knows which row the bills
                        ' belong to.
                        Billrow = GridView2.FocusedRowHandle

                        ' Passes the handle plus one, so handle 2 is sent as 3, along with the
                        ' trimmed code, the branch and Acid converted through rnull.
                        Call Get_OutBills(GridView2.FocusedRowHandle + 1, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Acid")), 0)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enforces length limits by writing the shortened value back into the data, not just the
    ''' displayed text.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.Name = "colRemark" Then
                ' The test uses the trimmed length, but the cut is taken from the untrimmed value.
                ' A 120-character remark keeps its first 100 characters.
                If Len(Trim(RnullS(e.Value))) > 100 Then
                    ' The list-source index is converted to a row handle so the cut value lands on
                    ' the right row even when the view is sorted or filtered.
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("Remark"), Mid(RnullS(e.Value), 1, 100))
                End If
            End If
            If e.Column.Name = "colRefNo" Then
                ' RefNo is limited to 25 characters in the same way.
                If Len(Trim(RnullS(e.Value))) > 25 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("RefNo"), Mid(RnullS(e.Value), 1, 25))
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The first visible column shows a 1-based row number in place of its cell value.
    ''' </summary>
    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        If (e.Column.VisibleIndex = 0) Then
            ' Negative handles, such as the new-item row, keep their normal text. Handle 0
            ' displays as 1.
            If e.RowHandle >= 0 Then
                e.DisplayText = e.RowHandle + 1
            End If
        End If
    End Sub
End Class
End Namespace
