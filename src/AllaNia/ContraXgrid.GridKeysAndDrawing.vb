' Keyboard, display-text and cell-drawing handlers for the entry grid GridView2, whose rows hold
' an account code, branch, reference number, remark and profit centre. F2 copies the focused
' column's value from an earlier row, and F3 opens a search for that column. Both then check codes
' through the AcdataFn, BrdataFn and ProfitDataFn lookups and fill the dependent columns from the
' result. The TxtPc text box acts as the shared buffer: a cell value is put there, the search or
' lookup works on it, and the result is read back into the cell.
Imports DevExpress.Printing.Core
Imports System.Resources

Namespace allaNia
Partial Public Class ContraXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception ends the handler silently through the empty Catch, and cells already written
    ''' before the failure keep their new values.
    ''' </summary>
    Private Sub GridView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Try
            Dim iR As Integer

            ' Left sets the view's Tag to "Y" and Enter clears it, so the Tag shows whether Left
            ' was the later of the two keys.
            If e.KeyCode = Keys.Left Then
                GridView2.Tag = "Y"
            End If
            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' Enter posts a Right arrow keystroke to move to the next cell, but not on the
                ' new-item row.
                If GridView2.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If

            If e.KeyCode = Keys.F2 Then
                ' The source row is the one above the focused row. On handle 0 or any negative
                ' handle, such as the new-item row, it falls back to RowCount - 2; with five rows
                ' that gives row 3.
                If GridView2.FocusedRowHandle > 0 Then
                    iR = GridView2.FocusedRowHandle - 1
                Else
                    iR = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The copied code goes through TxtPc, so the same account lookup can validate
                    ' it and fill Description, Untyp and Acid.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(iR, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, Dbservice1)
                    If Acdata.AcExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            ' An unknown, non-blank code jumps into the F3 branch at lp_000, which
                            ' looks the code up again. That branch contains no jump back, so the
                            ' code ends there.
                            GoTo lp_000
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo is only filled from the cheque number when it is blank. ChequeNo
                        ' and ChequeDt are always overwritten from the form, and the date is
                        ' stored as yyyy-MM-dd text.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(iR, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, Dbservice1)
                    ' A branch code that is not found is cleared. A found one only sets Brid; the
                    ' Branch text is left as copied.
                    If Brdata.BrExists = False Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(iR, GridView2.Columns("RefNo"))))
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(iR, GridView2.Columns("Remark"))))
                End If

            End If


            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    ' The account search is limited by this AC_UNTYP filter. The cell then takes
                    ' whatever text the search leaves in TxtPc.
                    m_SrchAcmas(TxtPc, "AC_UNTYP IN ('CA','BA')")
lp_000:
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, Dbservice1)
                    If Acdata.AcExists = False Then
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
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If

                ' The remark search result in TxtPc is written back without any lookup.
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If

                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
' This is a loop: while the chosen profit centre does not exist and the text is not blank, the
' search opens again. It ends only on a valid code, which also fills Name, or on an empty entry.
lp_001:
                    m_SrchPROFIT(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)

                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, Dbservice1)
                    If Profitdata.PrExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                            GoTo lp_001
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    End If

                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' These checks change the stored data, not just what is shown. A Remark whose trimmed length
    ''' is over 100, for example 130 characters, is replaced in the row with its first 100
    ''' characters; RefNo is cut the same way at 25.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.Name = "colRemark" Then
                If Len(Trim(RnullS(e.Value))) > 100 Then
                    ' ListSourceRowIndex is a data-source index, so it is turned into a row handle
                    ' before the value is written back.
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
        ' The first visible column shows a 1-based row number, so handle 0 displays as 1. Negative
        ' handles, such as group or new-item rows, keep their normal text.
        If e.Column.VisibleIndex = 0 Then
            If e.RowHandle >= 0 Then
                e.DisplayText = e.RowHandle + 1
            End If
        End If
    End Sub

End Class
End Namespace
