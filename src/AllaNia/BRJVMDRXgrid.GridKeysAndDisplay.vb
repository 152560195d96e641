' Handles keys and display for GridView2, a grid of entry rows on this form. F2 copies the focused
' cell's value from another row and, for account and branch codes, looks the code up and fills the
' related columns. F3 opens a search helper, then applies the same account or profit-centre
' lookup. Delete removes the focused row after a prompt and recalculates the totals. TxtPc is a
' shared buffer between grid cells and the search and lookup helpers, and Acdata, Brdata and
' Profitdata hold the last lookup result. The display events cut over-long Remark and RefNo values
' and number the rows in the first visible column.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Namespace allaNia
Partial Public Class BRJVMDRXgrid
    Inherits System.Windows.Forms.Form

    Private Sub GridView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyDown
        Dim m_RowHandle As Integer
        Try
            ' Left sets the grid's Tag to "Y" and Enter clears it, so Tag shows which of these two
            ' keys was pressed last.
            If e.KeyCode = Keys.Left Then Me.GridView2.Tag = "Y"
            If e.KeyCode = Keys.Enter Then
                Me.GridView2.Tag = ""
                ' On the new-item row Enter sends no extra keystroke; on any other row a Right
                ' arrow is queued so focus moves to the next cell.
                If Me.GridView2.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                    SendKeys.Send("{RIGHT}")
                End If
            End If
            If e.KeyCode = Keys.F2 Then
                ' The source row is the one above the focused row. A handle of 0 or below, such as
                ' the first row or the new-item row, falls back to RowCount - 2. For example,
                ' focused row 3 copies from row 2, and focused row 0 with RowCount 5 copies from
                ' row 3.
                If Me.GridView2.FocusedRowHandle > 0 Then
                    m_RowHandle = Me.GridView2.FocusedRowHandle - 1
                Else
                    m_RowHandle = Me.GridView2.RowCount - 2
                End If
                If Me.GridView2.FocusedColumn.Name = "colAcCode" Then
                    ' The copied code goes through TxtPc, so the lookup below and the F3 code at
                    ' get00 read the same value.
                    Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("AcCode"), RnullS(Me.GridView2.GetRowCellValue(m_RowHandle, Me.GridView2.Columns("AcCode"))))
                    Me.TxtPc.Text = RnullS(Me.GridView2.GetRowCellValue(Me.GridView2.FocusedRowHandle, "AcCode"))
                    Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("AcCode"), Me.TxtPc.Text)
                    Me.GridView2.RefreshRow(Me.GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(Me.TxtPc.Text), Acdata, Me.DbService1)
                    ' An unknown code that is not blank jumps to get00 inside the F3 block, which
                    ' writes it back and runs the lookup again. A blank code leaves the row as it
                    ' was copied.
                    If Acdata.AcExists = False Then
                        If Trim(Me.TxtPc.Text) <> "" Then
                            Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("AcCode"), Me.TxtPc.Text)
                            GoTo get00
                        End If
                    Else
                        ' A match fills the code, a description made of Acnm and Acpl joined by a
                        ' space, Untyp and Acid. RefNo takes TxtChn only when it is empty, but
                        ' ChequeNo and ChequeDt are always overwritten from the header controls,
                        ' with the date stored as yyyy-MM-dd text.
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("AcCode"), Acdata.Accod)
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Acid"), Acdata.Acid)

                        If Trim(RnullS(Me.GridView2.GetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("RefNo")))) = "" Then Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("RefNo"), Trim(Me.TxtChn.Text))
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("ChequeNo"), Trim(Me.TxtChn.Text))
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("ChequeDt"), Format(Me.DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                ' A copied branch code is checked. An unknown one blanks the Branch cell, and a
                ' known one sets Brid. Brid is not touched when the code is unknown.
                If Me.GridView2.FocusedColumn.Name = "colBranch" Then
                    Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Branch"), RnullS(Me.GridView2.GetRowCellValue(m_RowHandle, Me.GridView2.Columns("Branch"))))
                    Me.TxtPc.Text = RnullS(Me.GridView2.GetRowCellValue(Me.GridView2.FocusedRowHandle, "Branch"))
                    BrdataFn.GetBrmas(Trim(Me.TxtPc.Text), Brdata, Me.DbService1)
                    If Brdata.BrExists = False Then
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Branch"), "")
                    Else
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Brid"), Brdata.Brid)
                    End If
                End If
                ' RefNo and Remark are copied as they are, with no lookup.
                If Me.GridView2.FocusedColumn.Name = "colRefNo" Then
                    Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("RefNo"), RnullS(Me.GridView2.GetRowCellValue(m_RowHandle, Me.GridView2.Columns("RefNo"))))
                End If
                If Me.GridView2.FocusedColumn.Name = "colRemark" Then Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Remark"), RnullS(Me.GridView2.GetRowCellValue(m_RowHandle, Me.GridView2.Columns("Remark"))))

            End If

            If e.KeyCode = Keys.F3 Then

                ' Each F3 search starts with TxtPc holding the cell's current value, and its
                ' result is read back from TxtPc.
                If Me.GridView2.FocusedColumn.Name = "colAcCode" Then
                    Me.TxtPc.Text = RnullS(Me.GridView2.GetRowCellValue(Me.GridView2.FocusedRowHandle, "AcCode"))
                    m_SrchAcmas(Me.TxtPc, "")
' Both F2 with an unknown account code and F3 on the account column reach this label.
get00:
                    Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("AcCode"), Me.TxtPc.Text)
                    Me.GridView2.RefreshRow(Me.GridView2.FocusedRowHandle)
                    AcdataFn.GetAcmas(Trim(Me.TxtPc.Text), Acdata, Me.DbService1)
                    If Acdata.AcExists = False Then
                        If Trim(Me.TxtPc.Text) <> "" Then
                            Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("AcCode"), Me.TxtPc.Text)
                        End If
                    Else
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("AcCode"), Acdata.Accod)
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Acid"), Acdata.Acid)

                        If Trim(RnullS(Me.GridView2.GetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("RefNo")))) = "" Then Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("RefNo"), Trim(Me.TxtChn.Text))
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("ChequeNo"), Trim(Me.TxtChn.Text))
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("ChequeDt"), Format(Me.DtpChdt.Value, "yyyy-MM-dd"))
                    End If
                End If
                If Me.GridView2.FocusedColumn.Name = "colRemark" Then
                    Me.TxtPc.Text = RnullS(Me.GridView2.GetRowCellValue(Me.GridView2.FocusedRowHandle, "Remark"))
                    ' The Remark search result is stored without any lookup.
                    m_SrchNARMdes(Me.TxtPc)
                    Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Remark"), Me.TxtPc.Text)
                End If
                If Me.GridView2.FocusedColumn.Name = "colPCentre" Then
                    Me.TxtPc.Text = RnullS(Me.GridView2.GetRowCellValue(Me.GridView2.FocusedRowHandle, "PCentre"))
                    m_SrchPROFIT(Me.TxtPc)
                    Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("PCentre"), Me.TxtPc.Text)
                    Me.GridView2.RefreshRow(Me.GridView2.FocusedRowHandle)
                    ' An unknown profit centre that is not blank keeps the typed text. A match
                    ' writes the stored code and fills Name from Prnm.
                    ProfitDataFn.Get_Profit(Trim(Me.TxtPc.Text), Profitdata, Me.DbService1)
                    If Profitdata.PrExists = False Then
                        If Trim(Me.TxtPc.Text) <> "" Then
                            Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("PCentre"), Me.TxtPc.Text)
                        End If
                    Else
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("PCentre"), Profitdata.Prcod)
                        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, Me.GridView2.Columns("Name"), Profitdata.Prnm)
                    End If
                End If
            End If
            If e.KeyCode = Keys.Delete Then
                ' Delete does nothing on a read-only grid. The prompt's default button is No, so
                ' pressing Enter keeps the row.
                If Me.GridView2.OptionsBehavior.Editable = False Then Exit Sub
                If MsgBox("Delete", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = MsgBoxResult.Yes Then

                    Me.GridView2.DeleteRow(Me.GridView2.FocusedRowHandle)
                    ' Totals are recalculated after the row is removed, so they count only the
                    ' rows that remain.
                    Calc_Total()
                End If
            End If

        Catch ex As Exception
            ' Any error in the handler is shown as a warning message and is not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The length test uses the trimmed text, but the cut keeps the first characters of the
    ''' untrimmed value. The result is written to the row being displayed. Limits are
    ''' 100 for Remark and 25 for RefNo.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        ' Any exception here is discarded, and the cell keeps its current display text.
        Try
            If e.Column.Name = "colRemark" Then
                ' GetRowHandle turns the list-source index into the handle that SetRowCellValue
                ' needs. For example, a 120-character Remark is stored back as its first 100
                ' characters. A value of 100 characters plus trailing spaces passes the trimmed
                ' test and stays as it is.
                If Len(Trim(RnullS(e.Value))) > 100 Then Me.GridView2.SetRowCellValue(Me.GridView2.GetRowHandle(e.ListSourceRowIndex), Me.GridView2.Columns("Remark"), Mid(RnullS(e.Value), 1, 100))
            End If
            If e.Column.Name = "colRefNo" Then
                ' For example, a 30-character RefNo is stored back as its first 25 characters.
                If Len(Trim(RnullS(e.Value))) > 25 Then Me.GridView2.SetRowCellValue(Me.GridView2.GetRowHandle(e.ListSourceRowIndex), Me.GridView2.Columns("RefNo"), Mid(RnullS(e.Value), 1, 25))
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        ' The first visible column shows the row handle plus one, so handle 0 displays "1".
        ' Negative handles, such as the new-item row, keep their own text.
        If e.Column.VisibleIndex = 0 Then
            If e.RowHandle >= 0 Then
                e.DisplayText = CStr(e.RowHandle + 1)
            End If
        End If
    End Sub
End Class
End Namespace
