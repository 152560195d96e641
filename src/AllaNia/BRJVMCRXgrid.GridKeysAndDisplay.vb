' Handles keyboard shortcuts and display tweaks for the GridView2 entry grid. F2 copies the
' focused column's value from a nearby row, and F3 opens a search. TxtPc is a scratch text box
' that carries a code from the grid cell into a search or lookup and back again. Account, branch
' and PCentre codes are checked against DbService1 through the helper objects, and the fields of
' the shared Acdata, Brdata and Profitdata objects are copied into the row. Other handlers cut
' long Remark and RefNo values to fixed lengths and number the rows in the first visible column.
Imports System.Drawing.Printing
Imports DevExpress.Utils
Namespace allaNia
Partial Public Class BRJVMCRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The key handler passes these objects to every Get call of their kind and reads them right
    ''' after each call, so their fields only describe the most recent lookup.
    ''' </summary>
    Private Acdata As New ClassAcmas, Brdata As New ClassBrmas, BrdataFn As New ClassBrmasFn, AcdataFn As New ClassAcmasFn, _
            Profitdata As New ClassPrmas, ProfitDataFn As New ClassPrmasFn

    ''' <summary>
    ''' Any exception from a lookup, search or SendKeys is shown in a message box and not raised
    ''' further. A failed database call can therefore leave the row partly updated, because cell
    ''' writes happen before the lookup.
    ''' </summary>
    Private Sub GridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Try
            If e.KeyCode = Keys.Left Then
                ' Left sets the grid's Tag to "Y" and Enter clears it. Nothing in this file reads
                ' the flag.
                GridView2.Tag = "Y"
            End If
            If e.KeyCode = Keys.Enter Then
                ' Enter moves one cell to the right by sending a Right key press. No key is sent
                ' when the focused row handle equals -2147483647.
                GridView2.Tag = "" : If GridView2.FocusedRowHandle <> -2147483647 Then SendKeys.Send("{RIGHT}")
            End If
            Dim iRowHandle As Integer
            If e.KeyCode = Keys.F2 Then
                ' This picks the source row for F2. It is the row above, or RowCount - 2 when
                ' handle 0 or a negative handle is focused. For example, focused handle 3 copies
                ' from row 2, and handle 0 with RowCount 5 copies from row 3.
                If GridView2.FocusedRowHandle > 0 Then iRowHandle = GridView2.FocusedRowHandle - 1 Else iRowHandle = GridView2.RowCount - 2
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The copied code is read back into TxtPc so the same lookup steps as F3 can
                    ' use it. It is written again and the row is refreshed so the code shows
                    ' before the lookup runs.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), RnullS(GridView2.GetRowCellValue(iRowHandle, GridView2.Columns("AcCode"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' An unknown nonblank code jumps to AcLookup in the F3 branch, which repeats
                    ' the lookup with the same text. A blank code leaves the row as copied.
                    If Not Acdata.AcExists Then
                        If Trim(TxtPc.Text) <> "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            GoTo AcLookup
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        ' A found account fills Description (name and Acpl joined by one space),
                        ' Untyp and Acid. It also stamps the header's cheque number and date.
                        ' RefNo takes the cheque number only when it is empty, so an existing
                        ' RefNo survives.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        ' The cheque date is stored as a yyyy-MM-dd string, not as a date value.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colBranch" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), RnullS(GridView2.GetRowCellValue(iRowHandle, GridView2.Columns("Branch"))))
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    If Not Brdata.BrExists Then
                        ' An unknown branch blanks the Branch cell. Brid is only written when the
                        ' branch is found.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), "")
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                ' RefNo and Remark are plain copies with no lookup.
                If GridView2.FocusedColumn.Name = "colRefNo" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), RnullS(GridView2.GetRowCellValue(iRowHandle, GridView2.Columns("RefNo"))))
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), RnullS(GridView2.GetRowCellValue(iRowHandle, GridView2.Columns("Remark"))))
                End If
            End If
            If e.KeyCode = Keys.F3 Then
                ' The account search starts from TxtPc's current text. Whatever text TxtPc holds
                ' after the call is taken as the chosen code.
                If GridView2.FocusedColumn.Name = "colAcCode" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "AcCode"))
                    m_SrchAcmas(TxtPc, "")
' This is a shared tail. F2 reaches it through GoTo for an unknown account code, and F3 falls into
' it after the search.
AcLookup:
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                    GridView2.RefreshRow(GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    ' An unknown nonblank code stays in the cell as typed. Description, Untyp and
                    ' Acid keep whatever values they held before.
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
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If GridView2.FocusedColumn.Name = "colRemark" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "Remark"))
                    ' The remark search works on TxtPc, and TxtPc's text afterwards replaces the
                    ' Remark cell even when it is unchanged.
                    m_SrchNARMdes(TxtPc)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Remark"), TxtPc.Text)
                End If
                If GridView2.FocusedColumn.Name = "colPCentre" Then
                    TxtPc.Text = RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, "PCentre"))
                    ' The profit-centre search also returns its choice through TxtPc.
                    m_SrchPROFIT(TxtPc)
                    ' The loop ends after one lookup, whether or not the code is found.
                    Do
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshRow(GridView2.FocusedRowHandle)
                        ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                        ' A found centre replaces the cell with Prcod and fills Name. Otherwise
                        ' the typed text stays and Name keeps its old value.
                        If Not Profitdata.PrExists Then
                            If Trim(TxtPc.Text) <> "" Then
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                                Exit Do
                            Else
                                Exit Do
                            End If
                        Else
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Profitdata.Prcod)
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                            Exit Do
                        End If
                    Loop While (True)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Remark is cut to its first 100 characters and RefNo to 25 once their trimmed length passes
    ''' those limits. For example, a 130-character remark keeps characters 1 to 100. The value is
    ''' written to the row whose cell is being displayed.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        ' Any exception here is swallowed, so a failed cell write does not interrupt display of
        ' the grid.
        Try
            If e.Column.Name = "colRemark" Then
                ' The length test uses the trimmed value, but the cut uses the untrimmed one.
                ' Leading spaces therefore count toward the 100 characters that are kept.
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
    Private Sub GridView2_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        ' Only the column at visible position 0 is renumbered, whatever field it is bound to. A
        ' data row shows its handle plus one, so handle 0 shows 1. Negative handles keep their own
        ' text.
        If e.Column.VisibleIndex = 0 Then
            If e.RowHandle >= 0 Then e.DisplayText = CStr(e.RowHandle + 1)
        End If
    End Sub

End Class
End Namespace
