' Handles keyboard shortcuts, display-length limits and row numbering for the GridView2 entry
' grid. KeyDown copies values from an earlier row on F2 or opens a search on F3. It then checks
' account, branch or profit-centre codes through the AcdataFn, BrdataFn and ProfitDataFn calls
' with DbService1, and fills related columns of the focused row. TxtPc acts as a shared scratch
' box. Each code passes through it on the way to a search or lookup, so after a key is handled it
' holds the last code processed. The display handler shortens long Remark and RefNo values in the
' data itself, and the draw handler writes row numbers into the first visible column.
Imports System.Data.SqlClient
Imports allaNia.modGeneral
Imports allaNia.Module1
Imports allaNia.ModuleSrch
Imports DevExpress
Imports DevExpress.XtraGrid
Imports allaNia.ModGRIDFORMAT

Namespace allaNia
Partial Public Class BRMDRVOUXgrid
    Inherits System.Windows.Forms.Form

    Private Sub GridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView2.KeyDown
        Try
            Dim CurRow As Integer
            ' Left arrow sets the view's Tag to "Y"; Enter below resets it to an empty string.
            If e.KeyCode = Keys.Left Then
                GridView2.Tag = "Y"
            End If
            If e.KeyCode = Keys.Enter Then
                GridView2.Tag = ""
                ' On an ordinary row Enter is turned into a simulated Right arrow so the focus
                ' moves to the next cell. On the new-item row no key is sent.
                If GridView2.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If
            If e.KeyCode = Keys.F2 Then
                ' F2 copies from the row just above. When the focused handle is 0 or negative (the
                ' new-item row has a negative handle), it uses RowCount - 2 instead. For example,
                ' handle 3 copies row 2, while handle 0 with RowCount 6 copies row 4.
                If GridView2.FocusedRowHandle > 0 Then
                    CurRow = GridView2.FocusedRowHandle - 1
                Else
                    CurRow = GridView2.RowCount - 2
                End If
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The copied code is read back into TxtPc so the same lookup path used by F3
                    ' can check it.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(CurRow, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' GetAcmas fills Acdata. A code that is not found is kept as entered if it is
                    ' non-blank. A found code is replaced by the stored code, and the description,
                    ' unit type, id and cheque details are filled from the header fields.
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, Me.DbService1)
                    If Acdata.AcExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        ' Description joins the account name and Acpl with one space between them.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo takes the cheque number only when it is blank, so a reference the
                        ' user entered survives. ChequeNo is overwritten each time.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        ' The cheque date is stored as text in year-month-day order, not as a date
                        ' value.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(CurRow, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))

                    ' An unknown branch clears the Branch cell, but Brid keeps whatever value it
                    ' had. A known branch only updates Brid.
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, Me.DbService1)
                    If Brdata.BrExists = False Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                ' RefNo and Remark are copied as they are, with no master lookup.
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(CurRow, GridView2.Columns("RefNo"))))
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(CurRow, GridView2.Columns("Remark"))))
                End If
            End If
            ' F3 seeds TxtPc with the current cell value, runs the matching search routine, and
            ' takes the chosen value back from TxtPc.
            If e.KeyCode = Keys.F3 Then
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    m_SrchAcmas(TxtPc, "")
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    ' The account check after the search is the same as the F2 path, so both keys
                    ' leave the row filled in the same way.
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, Me.DbService1)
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
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    ' Remarks chosen from the search are written back without any further check.
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If

                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    m_SrchPROFIT(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)

                    ' A known profit centre replaces the cell with the stored code and fills Name.
                    ' An unknown non-blank code is kept as typed.
                    ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                    If Profitdata.PrExists = False Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                            GridView2.RefreshRow(GridView2.FocusedRowHandle)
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
    ''' The limits are applied while display text is built, and SetRowCellValue changes the bound
    ''' data, not only what is shown. The row handle is taken from ListSourceRowIndex.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            If e.Column.Name = "colRemark" Then
                ' The length test uses the trimmed value, but the cut uses the untrimmed value, so
                ' leading spaces count toward the limit. A 120-character remark is stored as its
                ' first 100 characters.
                If Len(Trim(RnullS(e.Value))) > 100 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("Remark"), Mid(RnullS(e.Value), 1, 100))
                End If
            End If
            If e.Column.Name = "colRefNo" Then
                ' RefNo uses the same rule with a limit of 25 characters.
                If Len(Trim(RnullS(e.Value))) > 25 Then
                    GridView2.SetRowCellValue(GridView2.GetRowHandle(e.ListSourceRowIndex), GridView2.Columns("RefNo"), Mid(RnullS(e.Value), 1, 25))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        ' Data rows show a 1-based number in the first visible column; for example, handle 0 shows
        ' 1. Negative handles, such as group or new-item rows, keep their normal text.
        If e.Column.VisibleIndex = 0 Then
            If Not e.RowHandle < 0 Then
                e.DisplayText = (e.RowHandle + 1)
            End If
        End If
    End Sub
End Class
End Namespace
