' Handles row editing and window chrome for a voucher-entry form whose grid holds one debit or
' credit line per account. The ValidatingEditor handler validates each editable column in the
' focused row. Unknown account, profit-centre and branch codes go through a search dialog, and the
' chosen value is re-validated from the top. Valid codes copy master data into the row's hidden
' columns. Amount edits keep a row to a single side and recompute totals through Calc_Total. TxtPc
' is a shared scratch box that every lookup writes into before it opens its search dialog.
Imports DevExpress.Data.Filtering
Imports System.Windows.Forms.ListView
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors
Namespace allaNia
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clips over-long text in the row's data rather than only in the display. For example, a
    ''' 120-character Remark becomes its first 100 characters, and a RefNo is cut to 25. Length is
    ''' tested on the trimmed text but cut from the untrimmed text. Any error is ignored so that
    ''' painting continues.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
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
    ''' <summary>
    ''' Shows a 1-based row number in whichever column is first on screen, so row handle 0 shows
    ''' "1". Negative handles, such as group rows, keep their own text.
    ''' </summary>
    Private Sub GridView2_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridView2.CustomDrawCell
        If e.Column.VisibleIndex = 0 Then
            If e.RowHandle >= 0 Then e.DisplayText = e.RowHandle + 1
        End If
    End Sub

    ''' <summary>
    ''' Branches on the focused column. The ValidateValue label lets a code picked from a search
    ''' dialog run through the same checks again before it is written to the row.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor

        Dim curr As Double = 0.0
        Try
ValidateValue:
            If GridView2.FocusedColumn.Name = "colAcCode" Then
                Try
                    ' Typing "." leaves the grid for the narration box without checking the value.
                    If Trim(RnullS(e.Value)) = "." Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try
                LblError.Text = ""
                ' An account equal to the header's own code is rejected, so a voucher cannot post
                ' against itself.
                If Trim(RnullS(e.Value)) = Trim(TxtCode.Text) Then
                    e.ErrorText = "Duplicate Code"
                    LblError.Text = "Duplicate Code"

                    e.Valid = False
                    Exit Sub
                End If
                TxtPc.Text = Trim(RnullS(e.Value))
                AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                ' When the account is not found, the search dialog fills TxtPc. A non-empty pick
                ' is re-validated. An empty pick clears the cell and rejects the edit.
                If Acdata.AcExists = False Then
                    m_SrchAcmas(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        GoTo ValidateValue
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                ' RefNo defaults to the header cheque number only when the row has none yet. The
                ' cheque number and the date are always copied, and the date is formatted as
                ' yyyy-MM-dd.
                If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))

            ElseIf GridView2.FocusedColumn.Name = "colDrAmount" Then
                ' A non-zero debit zeroes the credit, so a row never carries both.
                If rnull(e.Value) <> 0 Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), 0)
                End If
                If m_Sysc.BPayment = True Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp")))) = "SC" Then
                        ' The value -2147483647 is the grid's new-item row handle, and in that
                        ' case the bill row is the current row count. Otherwise it is the focused
                        ' handle plus one, so handle 2 gives bill row 3.
                        If GridView2.FocusedRowHandle <> -2147483647 Then
                            Billrow = GridView2.FocusedRowHandle + 1
                        Else
                            Billrow = GridView2.RowCount
                        End If
                        ' The debit is stored before Get_Bills runs so that the label and the bill
                        ' lookup read the new amount. The method returns early to skip the general
                        ' debit path below.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), rnull(e.Value))
                        LblCol.Text = TransformN(rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"))), 13, m_IDecpos, True, "")
                        Get_Bills(Billrow, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"))))
                        Calc_Total()

                        Exit Sub
                    End If
                End If

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), rnull(e.Value))
                Calc_Total()

            ElseIf GridView2.FocusedColumn.Name = "colCrAmount" Then
                ' Mirrors the debit path: a non-zero credit zeroes the debit before totals are
                ' recomputed.
                If rnull(e.Value) <> 0 Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), 0)
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), rnull(e.Value))
                Calc_Total()
            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                ' Uses the same search-and-revalidate pattern as the account code, but against
                ' profit-centre master data.
                If Profitdata.PrExists = False Then
                    m_SrchPROFIT(TxtPc)
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        GoTo ValidateValue
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)

            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                ' Uses the same search-and-revalidate pattern, against branch master data.
                If Brdata.BrExists = False Then
                    m_SrchBranch(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        GoTo ValidateValue
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If
                End If

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                ' With balances switched on, the row's account balance at the voucher date for
                ' this branch is fetched. It is shown as an absolute value with a side suffix, so
                ' -1500 appears as 1500 followed by Cr.
                If ChkBalanc.Checked = True Then
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "<SERVICE_USER>", "<SERVICE_PASSWORD>")
                    AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                    Lblgridbal.Text = Acdata.Acnm + " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If

            End If


        Catch ex As Exception
            ' Any failure during lookup or update rejects the edit and shows the exception message
            ' in the editor.
            e.Valid = False
            e.ErrorText = ex.Message
        End Try
    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized

    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner. If the cursor is at X 500 and
    ''' the form's Left is 300, mousex is 200.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    ''' <summary>
    ''' Keeps that offset while dragging, so moving the cursor to X 600 puts Left at 400.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub Txtvou_TextChanged(sender As Object, e As EventArgs) Handles Txtvou.TextChanged

    End Sub


    ''' <summary>
    ''' Shows or hides both balance labels together. Lblgridbal is filled only by branch validation
    ''' while this box is checked.
    ''' </summary>
    Private Sub ChkBalanc_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBalanc.CheckedChanged
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        ' F3 opens the search dialog, which writes the chosen code into TxtRc.
        If e.KeyCode = Keys.F3 Then
            Call m_srchRepMas(TxtRc)
        End If
    End Sub

    ''' <summary>
    ''' A blank code is accepted. A code that is not found cancels validation, so focus stays in the
    ''' box until the code is valid or cleared.
    ''' </summary>
    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If Trim(TxtRc.Text) = "" Then
        Else

            Repdatafn.GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST Then
                Lblrep.Text = Repdata.CRM_NM
            Else
                e.Cancel = True
            End If
        End If
    End Sub
End Class
End Namespace
