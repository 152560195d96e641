' Handles keys, display text and cell drawing for the entry grid GridView2. Enter moves focus one
' cell right. F2 copies a value down from an earlier row, and F3 opens a search for the focused
' column; both then look the code up in its master table and fill the related cells. F8 opens
' outstanding bills for an account row. TxtPc is a shared scratch box: each lookup and search
' reads and writes it, so it must be loaded from the cell first and copied back afterwards.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports Microsoft.VisualBasic
Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    Private Sub GridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Dim RowIndx As Integer
        ' Any exception thrown by a lookup or grid call is swallowed, so a failed key action
        ' simply leaves the row as it is.
        Try
            ' Left arrow sets the grid's Tag to "Y" and Enter clears it, so Tag records whether
            ' Left was the last of these two keys pressed.
            If e.KeyCode = Keys.Left Then
                GridView2.Tag = "Y"
            End If
            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' The new-item row is skipped so that Enter there does not push focus into another
                ' cell.
                If GridView2.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If
            If e.KeyCode = Keys.F2 Then
                ' The source row is the one above the focused row, or RowCount - 2 when focus is
                ' on row 0 or a negative handle. For example, focus on handle 3 copies from handle
                ' 2, and focus on handle 0 with 5 rows copies from handle 3.
                If GridView2.FocusedRowHandle > 0 Then
                    RowIndx = GridView2.FocusedRowHandle - 1
                Else
                    RowIndx = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The copied code is read back into TxtPc so the account lookup below uses the
                    ' value now in the row.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(RowIndx, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' GetAcmas fills Acdata. An unknown, non-blank code is kept as typed. A known
                    ' code is replaced by its stored form, and Description, Untyp and Acid are
                    ' filled, with Description being the name and Acpl joined by a space.
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo defaults to the TxtChn text only when the row has no reference
                        ' yet, so an existing reference is never overwritten.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(RowIndx, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    ' Unlike an account, an unknown branch is blanked out; a known branch sets
                    ' only the Brid cell.
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    If Not Brdata.BrExists Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                ' RefNo and Remark are plain copies with no lookup.
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(RowIndx, GridView2.Columns("RefNo"))))
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(RowIndx, GridView2.Columns("Remark"))))
                End If
            End If
            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The search is seeded with the cell's current value, and whatever TxtPc holds
                    ' after the search call returns is written back and validated exactly as in
                    ' the F2 account case.
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    Call m_SrchAcmas(TxtPc, "")
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    ' The remark search only rewrites the Remark cell; no lookup follows.
                    Call m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    Call m_SrchPROFIT(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' Get_Profit fills Profitdata. A known profit centre sets its stored code and
                    ' the Name cell, while an unknown non-blank code stays as typed.
                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                    If Not Profitdata.PrExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    End If
                End If
            End If
            If e.KeyCode = Keys.F8 Then
                ' Bills open only when the system setting Boutstanding is on, the row has no
                ' Branch and its Untyp is "SD". The plain And evaluates both operands every time.
                If m_Sysc.Boutstanding And Len(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch")))) = 0 Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Untyp"))) = "SD" Then
                        ' Billrow keeps the handle of the row the bills are for. Get_OutBills
                        ' receives the handle plus one, so handle 0 is passed as 1.
                        Billrow = GridView2.FocusedRowHandle
                        Call Get_OutBills(GridView2.FocusedRowHandle + 1, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Acid")), 0)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Values are shortened in the underlying data whenever the grid asks for display text: Remark
    ''' to 100 characters and RefNo to 25.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.Name = "colRemark" Then
                ' The length test uses the trimmed value, but Mid cuts the untrimmed one. A
                ' 120-character remark therefore keeps its first 100 characters, including any
                ' leading spaces.
                If Len(Trim(RnullS(e.Value))) > 100 Then
                    ' GetRowHandle converts the data-source index in the event into the row handle
                    ' that SetRowCellValue needs.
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

    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        ' The first visible column shows a 1-based row number, so handle 0 displays "1". Negative
        ' handles, such as the new-item row, keep their normal text.
        If e.Column.VisibleIndex = 0 Then
            If e.RowHandle >= 0 Then e.DisplayText = CStr(e.RowHandle + 1)
        End If
    End Sub

End Class
End Namespace
