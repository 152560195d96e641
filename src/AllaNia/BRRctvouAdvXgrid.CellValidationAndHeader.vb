' Validates cell edits in a voucher-entry grid and handles the form's header controls. When a cell
' editor commits, account, profit-centre and branch codes are looked up. An unknown code opens a
' search routine through the TxtPc text box, whose text carries the chosen code back into the
' cell, and the resolved record then fills the row's dependent columns. Amount edits keep only one
' of debit or credit non-zero and recompute totals, and a credit on an SD-type row fetches bills.
' The header mouse handlers share the drag, mousex and mousey fields to move the form by hand.
Imports System.Data.SqlClient
Imports allaNia.AccountClasses
Imports allaNia.BusinessClasses
Namespace allaNia
Partial Public Class BRRctvouAdvXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting e.Valid to False keeps the editor open so the user must re-enter the value. Any
    ''' exception thrown inside is caught silently, leaving e.Valid as it was.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim Vamount As Double = 0

        Try
            ' Dispatches on the focused column's Name (for example "colAcCode"), not its data
            ' field, so renaming a grid column drops it out of validation.
            Select Case GridView2.FocusedColumn.Name
                Case "colAcCode"
                    ' Repeats until the code resolves to an existing account. Each miss opens the
                    ' search, writes the chosen code into the cell and e.Value, and retries the
                    ' lookup with it; an empty search result rejects the edit.
                    Do
                        Try
                            ' A lone "." moves focus to the narration box and exits without
                            ' setting e.Valid, so the dot stays in the cell and no account data is
                            ' filled.
                            If Trim(RnullS(e.Value)) = "." Then
                                TxtNar.Focus()
                                Exit Sub
                            End If
                        Catch EX As Exception
                        End Try


                        ' An empty code is rejected and any previous error text is cleared.
                        If Trim(RnullS(e.Value)) = "" Then
                            LblError.Text = ""
                            e.Valid = False

                            Exit Sub
                        End If
                        ' An account equal to the header code in TxtCode is refused, so the grid
                        ' cannot post against the voucher's own account.
                        If Trim(RnullS(e.Value)) = Trim(TxtCode.Text) Then
                            e.ErrorText = "Duplicate Code"
                            LblError.Text = "Duplicate Code"
                            e.Valid = False

                            Exit Sub
                        End If

                        ' TxtPc holds the current code; after m_SrchAcmas its text is read back as
                        ' the user's choice, and blank means the search was abandoned.
                        TxtPc.Text = Trim(RnullS(e.Value))

                        AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                        If Not Acdata.AcExists Then
                            m_SrchAcmas(TxtPc, "")
                            If Trim(TxtPc.Text) <> "" Then
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                                GridView2.RefreshData()
                                e.Value = TxtPc.Text
                            Else
                                e.Value = ""
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                                TxtPc.Text = ""
                                e.Valid = False

                                Exit Sub
                            End If
                            Continue Do
                        End If
                        Exit Do
                    Loop

                    ' After the loop, Acdata holds the found account, so the row takes its stored
                    ' code, name joined with Acpl, unit type and id.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                    ' RefNo defaults to TxtChn only when it is blank, so a reference the user
                    ' typed is kept.
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                    End If

                ' A non-zero credit zeroes the debit so each row carries one side only; entering
                ' zero leaves the debit untouched.
                Case "colCrAmount"
                    If rnull(e.Value) <> 0 Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), 0)
                    End If

                    ' With outstanding tracking on and the row's unit type "SD", bills are loaded
                    ' for this row. An existing row passes its handle plus one (handle 2 gives
                    ' Billrow 3), while the new-item row passes RowCount.
                    If m_Sysc.Boutstanding Then
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp")))) = "SD" Then
                            If GridView2.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.NewItemRowHandle Then
                                Billrow = GridView2.FocusedRowHandle + 1
                            Else
                                Billrow = GridView2.RowCount
                            End If

                            ' During ValidatingEditor the edited value is not yet in the row, so
                            ' it is written first and Get_Bills and LblCol then see the new
                            ' credit.
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), rnull(e.Value))
                            LblCol.Text = TransformN(rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"))), 13, m_IDecpos, True, "")
                            Get_Bills(Billrow, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"))))
                            Calc_Total()
                            ' Returning here avoids running Calc_Total a second time below.
                            Exit Sub
                        End If
                    End If
                    Calc_Total()

                ' Mirrors the credit case: a non-zero debit clears the credit before totals are
                ' recomputed.
                Case "colDrAmount"
                    If rnull(e.Value) <> 0 Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), 0)
                    End If
                    Calc_Total()
                Case "colPCentre"
                    ' Uses the same resolve-or-search loop as account codes, with m_SrchPROFIT and
                    ' Profitdata.
                    Do
                        TxtPc.Text = Trim(RnullS(e.Value))

                        ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                        If Not Profitdata.PrExists Then
                            m_SrchPROFIT(TxtPc)
                            If Trim(TxtPc.Text) <> "" Then
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                                GridView2.RefreshData()
                                e.Value = TxtPc.Text
                            Else
                                e.Value = ""
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                                TxtPc.Text = ""
                                e.Valid = False

                                Exit Sub
                            End If
                            Continue Do
                        End If
                        Exit Do
                    Loop

                    ' Fills the row's profit-centre code, name and id from the record resolved by
                    ' the loop.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)

                Case "colBranch"
                    ' Uses the same resolve-or-search loop for branches, with m_SrchBranch and
                    ' Brdata.
                    Do
                        TxtPc.Text = Trim(RnullS(e.Value))
                        BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                        If Not Brdata.BrExists Then
                            m_SrchBranch(TxtPc, "")
                            If Trim(TxtPc.Text) <> "" Then
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                                GridView2.RefreshData()
                                e.Value = TxtPc.Text
                            Else
                                e.Value = ""
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                                TxtPc.Text = ""
                                e.Valid = False

                                Exit Sub
                            End If
                            Continue Do
                        End If
                        Exit Do
                    Loop

                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    ' With balances shown, the row's account balance at this branch is fetched as
                    ' of the voucher date and the account is re-read for its name. The absolute
                    ' value is shown with " Cr" when negative and " Dr" otherwise, so -1500
                    ' displays as 1500 Cr at m_IDecpos decimals.
                    If ChkBalanc.Checked Then
                        Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "demo_service_user", "YOUR_SERVICE_PASSWORD")
                        AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                        Lblgridbal.Text = ((Acdata.Acnm & " ") & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, ""))) + IIf(Clb < 0, " Cr", " Dr")
                    End If

            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Minimises the form from its own header button.
    ''' </summary>
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Maximises the form from its own header button.
    ''' </summary>
    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Dispose closes the form and releases its controls rather than only hiding it.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, so that during a drag the form
    ''' keeps the same grip point under the cursor.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Moves the form only while the drag flag set on mouse-down is on.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Clearing the flag ends the drag, so later mouse moves no longer shift the form.
    ''' </summary>
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub

    ''' <summary>
    ''' Shows or hides both balance labels together to match the checkbox.
    ''' </summary>
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        If ChkBalanc.Checked Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' F3 opens the search routine with TxtRc as its target box.
    ''' </summary>
    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)

    End Sub

    ''' <summary>
    ''' A blank code passes without a lookup and leaves Lblrep as it was. A known code shows its
    ''' name in Lblrep, and an unknown one cancels validation so focus stays in TxtRc.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If Trim(TxtRc.Text) = "" Then Exit Sub
        Repdatafn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST Then
            Lblrep.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub
End Class
End Namespace
