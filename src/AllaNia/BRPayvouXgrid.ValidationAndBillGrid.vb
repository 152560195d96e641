' Validates cells of an entry grid, GridView2, against account, profit centre and branch masters,
' and handles a bill grid, DgvOut, plus the form's header buttons and dragging. Typed codes are
' looked up through DbService1. When a code is not found, TxtPc carries it into a search dialog
' and brings the chosen code back. An amount typed on an account whose Untyp is "SC" while
' m_Sysc.BPayment is set passes the row to Get_Bills. In DgvOut, ticking bills fills adjamt from
' billamt and re-totals with Calc_Coltotal2, and Escape hides FraOut and returns focus to
' GridView2. Form fields such as Acdata, Brdata, Billrow and drag carry state between these
' handlers.
Imports allaNia.DBService
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient

Namespace allaNia
Partial Public Class BRPayvouXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the edited cell according to the focused column. An account, profit centre or
    ''' branch code that is not found opens a search. If the search returns nothing, the cell is
    ''' cleared and e.Valid is set to False, which keeps the editor open. Any exception ends the
    ''' handler with e.Valid set to False.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim lAmount As Double = 0
        Try
            If GridView2.FocusedColumn.Name = "colAcCode" Then

                Try

                    ' A lone "." in the account cell moves focus to TxtNar and leaves without
                    ' changing e.Valid, so the editor accepts it; the inner Try swallows any error
                    ' from reading the value.
                    If Trim(RnullS(e.Value)) = "." Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try


                ' TxtPc acts as a scratch box: it holds the typed code so the search dialog can
                ' start from it and hand back the picked code.
                TxtPc.Text = Trim(RnullS(e.Value))

                ' GetAcmas fills the shared Acdata, whose AcExists flag picks between the search
                ' path and the direct fill below.
                AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)

                If Acdata.AcExists = False Then

                    m_SrchAcmas(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then


                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        ' The lookup is repeated with the picked code so Acdata holds that account
                        ' before the row is filled.
                        AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)

                    Else
                        e.Value = ""
                        ' With nothing picked, the cell gets the blank search text, so an unknown
                        ' code is not left in the row.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If

                End If

                ' The row takes the code, name plus place, unit type, and id from the master
                ' record, not from the typed text, so later handlers read them from these cells.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)

                ' RefNo is filled from TxtChn only when blank, so a reference the user typed is
                ' kept. ChequeNo and ChequeDt are overwritten from the header on every account
                ' entry, the date as "yyyy-MM-dd" text.
                If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))

            ElseIf GridView2.FocusedColumn.Name = "colDrAmount" Then

                ' Bills are fetched only when m_Sysc.BPayment is set and the row's Untyp, copied
                ' from the account at its validation, is "SC".
                If m_Sysc.BPayment Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp")))) = "SC" Then
                        ' Billrow is the row after the focused one, e.g. handle 3 gives 4. When
                        ' the focused handle equals this fixed value, Billrow falls back to
                        ' RowCount.
                        If GridView2.FocusedRowHandle <> -2147483647 Then
                            Billrow = GridView2.FocusedRowHandle + 1
                        Else
                            Billrow = GridView2.RowCount

                        End If
                        ' The amount is written to the cell before the editor commits, so LblCol
                        ' and Get_Bills see the new value rather than the old one.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), rnull(e.Value))
                        ' LblCol shows the amount formatted to width 13 with m_IDecpos decimals.
                        LblCol.Text = TransformN(rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"))), 13, m_IDecpos, True, "")
                        ' Get_Bills receives the target row plus the row's account code, branch,
                        ' Acid and Brid, so those cells must already be filled by the earlier
                        ' account and branch validations.
                        Get_Bills(Billrow, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"))))
                        Calc_Total()
                        Exit Sub
                    End If
                End If
                ' Amounts on any other account only re-total; the "SC" path above has already
                ' totalled and exited.
                Calc_Total()
            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then

                TxtPc.Text = Trim(RnullS(e.Value))
                ' Get_Profit fills the shared Profitdata; PrExists decides whether the search
                ' opens, as in the account branch.
                ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)

                If Profitdata.PrExists = False Then
                    m_SrchPROFIT(TxtPc)
                    If Trim(TxtPc.Text) <> "" Then

                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                        Exit Sub
                    End If

                End If

                ' The code, name and id written here come from Profitdata, so a code picked in the
                ' search replaces the typed one.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)


            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then

                TxtPc.Text = Trim(RnullS(e.Value))
                ' GetBrmas fills the shared Brdata, and BrExists drives the same search, clear and
                ' reject flow as the other columns.
                BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)

                If Brdata.BrExists = False Then


                    m_SrchBranch(TxtPc, "")
                    If Trim(TxtPc.Text) <> "" Then


                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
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
                ' The balance is fetched only while ChkBalanc is ticked, the same state that shows
                ' Lblgridbal.
                If ChkBalanc.Checked Then

                    ' fDGetbalance is called with the connection string, the row's account code,
                    ' the voucher date from dtpdt as "yyyy-MM-dd", and the row's branch.
                    Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "<service-user>", "<service-password>")
                    AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                    ' The sign becomes a suffix: Clb of -250 shows 250 followed by Cr, while 0 or
                    ' any positive value is marked Dr.
                    Lblgridbal.Text = Acdata.Acnm + " " + Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                End If

            End If

        Catch ex As Exception
            ' Any error in lookup, search or grid writes rejects the edit and keeps the editor
            ' open.
            e.Valid = False
        End Try

    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        ' Close disposes the form, not just hiding it.
        Me.Dispose()
    End Sub
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        ' Dragging the header panel moves the form; mousex and mousey keep the cursor's offset
        ' from the form's corner.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' Example: cursor at X 500 on a form at Left 400 gives mousex 100; moving the cursor
            ' to 520 sets Left to 420.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        ' Releasing the button ends the drag, so later mouse moves leave the form in place.
        drag = False
    End Sub

    Private Sub Txtvou_TextChanged(sender As Object, e As EventArgs) Handles Txtvou.TextChanged

    End Sub
    Private Sub ChkBalanc_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBalanc.CheckedChanged
        ' Both balance labels follow the check box; Lblgridbal is only refreshed while it is
        ' ticked.
        If ChkBalanc.Checked Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub
    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        ' F3 opens the search for the TxtRc code.
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub

    Private Sub TxtRc_Validating(sender As Object, e As CancelEventArgs) Handles TxtRc.Validating
        ' A blank code passes without any lookup.
        If Trim(TxtRc.Text) = "" Then
            Exit Sub
        End If
        Repdatafn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST Then
            Lblrep.Text = Repdata.CRM_NM
        Else
            ' An unknown code cancels validation, so focus stays in TxtRc until a valid or blank
            ' code is entered.
            e.Cancel = True
        End If
    End Sub

    Private Sub DgvOut_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DgvOut_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            ' A change in the column at index 6 reads Select from the changed row but writes
            ' amounts to the current row.
            If e.ColumnIndex = 6 Then

                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    ' A ticked bill is adjusted in full: adjamt takes billamt formatted to width
                    ' 15 with m_IDecpos decimals.
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    ' Unticking zeroes both the adjusted and discount amounts.
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' With a DataError handler attached, the DataGridView does not show its default error dialog
    ''' for bad cell data.
    ''' </summary>
    Private Sub DgvOut_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DgvOut_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvOut.KeyDown

        ' Escape sets Esc, re-enables Framain and Frasave, hides FraOut and returns focus to the
        ' entry grid.
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            GridView2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A click on the Select column toggles the current bill's selection, fills or zeroes its amounts as in the check
    ''' box handler, and then recomputes the selected total.
    ''' </summary>
    Private Sub DgvOut_MouseClick(sender As Object, e As MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' Clicks outside the Select column are ignored.
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex <> DgvOut.Columns("Select").Index Then Exit Sub
            ' Select is compared as a Boolean here, while the double-click handler compares its
            ' text with "True".
            If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = True Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0

            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True

                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            ' The selected total is recomputed after every toggle, so it matches the ticked bills.
            Calc_Coltotal2()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Does the same toggle as a single click on another column, but tests Select by its text "True".
    ''' </summary>
    Private Sub DgvOut_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            ' A double click on Select is left to the single-click handler, so one double click
            ' does not toggle the bill three times.
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex = DgvOut.Columns("Select").Index Then Exit Sub
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0

            Else

                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True

                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            ' As with a single click, the total is recomputed after the toggle.
            Calc_Coltotal2()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FraOut_Enter(sender As Object, e As EventArgs) Handles FraOut.Enter

    End Sub
End Class
End Namespace
