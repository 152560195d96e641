' Validates cell edits in the voucher grid GridView2 and handles the form's header bar, balance
' toggle and rep code box. Edits to the account, profit centre and branch codes are looked up in
' their masters, and the related columns of the focused row are filled in. When a code is not
' found, a search routine runs against the shared textbox TxtPc. Amount edits keep credit and
' debit exclusive and recompute totals. A credit on an "SD" row also triggers bill lookup when
' outstanding tracking is on. The header panel drag uses the shared fields drag, mousex and mousey
' across three mouse events.
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel

Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler branches on the focused column's Name. Setting e.Valid to False keeps the editor
    ''' open on the cell, and any exception is turned into the editor's error text by the outer
    ''' Catch.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim Acbal As Double = 0.0
        Try
            If GridView2.FocusedColumn.Name = "colAcCode" Then
                Try
                    ' A lone "." typed as the account code jumps to the narration box and skips
                    ' validation. The inner Try swallows any error from this check so it cannot
                    ' block the edit.
                    If Trim(RnullS(e.Value)) = "." Then
                        Me.TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
                ' An empty code is rejected with no error text, and any earlier error label is
                ' cleared.
                If Trim(RnullS(e.Value)) = "" Then
                    LblError.Text = ""
                    e.Valid = False
                ElseIf Trim(RnullS(e.Value)) = Trim(TxtCode.Text) Then
                    ' The row's account may not be the same code as the voucher's own account in
                    ' TxtCode.
                    e.ErrorText = "Duplicate Code"
                    LblError.Text = "Duplicate Code"
                    e.Valid = False
                Else
                    ' TxtPc carries the typed code so m_SrchAcmas, which works on a textbox, can
                    ' start from it and hand back the chosen code in the same box.
                    TxtPc.Text = Trim(RnullS(e.Value))
                    AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                    If Not Acdata.AcExists Then

                        m_SrchAcmas(TxtPc, "")

                        ' A code picked in the search is written to the cell and to e.Value, so
                        ' the editor commits the picked code rather than the typed one. If the
                        ' search is left empty, the cell is blanked and the edit is refused.
                        If Not Trim(TxtPc.Text) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            GridView2.RefreshData()
                            e.Value = TxtPc.Text
                        Else
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                            TxtPc.Text = ""
                            e.Valid = False
                        End If

                    Else
                        ' For a found account, the row gets its code, a description of name plus
                        ' place, the Untyp value that the credit branch tests for "SD", and Acid,
                        ' which later goes to Get_Bills.
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm + " " + Acdata.Acpl)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                        ' RefNo is defaulted from TxtChn only when empty, so a reference already
                        ' typed on the row is kept.
                        If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                        End If

                    End If
                End If
            ElseIf GridView2.FocusedColumn.Name = "colCrAmount" Then
                ' Credit and debit exclude each other. This test reads the value being entered,
                ' e.Value.
                If Not rnull(e.Value) = 0.0 Then
                    ' Only a nonzero credit clears the debit, so entering 0 leaves an existing
                    ' debit untouched.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), 0)
                End If
                ' The row is written here because the editor value is not yet posted during
                ' validation, and the steps below read the amount from the row.
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), rnull(e.Value))
                ' Bill lookup runs only when outstanding tracking is on and the row's Untyp is
                ' "SD". Every other path just recomputes totals.
                If m_Sysc.Boutstanding Then
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp")))) = "SD" Then

                        ' Billrow is normally the row after the focused one, for example handle 3
                        ' gives 4. For the handle -2147483647 it falls back to the grid's row
                        ' count.
                        If Not GridView2.FocusedRowHandle = -2147483647 Then
                            Billrow = GridView2.FocusedRowHandle + 1
                        Else
                            Billrow = GridView2.RowCount
                        End If
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), rnull(e.Value))
                        ' LblCol shows the credit just stored, formatted to width 13 with
                        ' m_IDecpos decimals.
                        LblCol.Text = TransformN((rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount")))), 13, m_IDecpos, True, "")

                        ' Get_Bills receives the target row plus the focused row's account code,
                        ' branch, Acid and Brid, so AcCode and Branch should be filled before the
                        ' credit is entered.
                        Get_Bills(Billrow, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))) _
                                           , Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"))) _
                                           , rnull(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"))))
                        Calc_Total()
                    Else
                        Calc_Total()
                    End If
                Else
                    Calc_Total()
                End If
            ElseIf GridView2.FocusedColumn.Name = "colDrAmount" Then
                ' Debit mirrors credit: a nonzero debit clears the credit, with no bill lookup.
                If Not rnull(e.Value) = 0.0 Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), 0)
                End If
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), rnull(e.Value))
                Calc_Total()

            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then
                ' The profit centre follows the same pattern as the account: lookup, then
                ' m_SrchPROFIT through TxtPc if not found.
                TxtPc.Text = Trim(RnullS(e.Value))
                ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                If Not Profitdata.PrExists Then

                    m_SrchPROFIT(TxtPc)
                    If Not Trim(TxtPc.Text) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If

                Else
                    ' A found profit centre fills the code, its name and Prid on the row.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)


                End If

            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then
                ' The branch follows the same lookup-then-search pattern through TxtPc and
                ' m_SrchBranch.
                TxtPc.Text = Trim(RnullS(e.Value))
                BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                If Not Brdata.BrExists Then

                    m_SrchBranch(TxtPc, "")
                    If Not Trim(TxtPc.Text) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                    Else
                        e.Value = ""
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        TxtPc.Text = ""
                        e.Valid = False
                    End If

                Else
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    ' When the balance checkbox is on, the balance is fetched for the row's
                    ' account at this branch as of the voucher date, formatted yyyy-MM-dd.
                    If ChkBalanc.Checked Then
                        Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                        AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                        ' The sign becomes a suffix. For example, Clb = -1500 shows the formatted
                        ' 1500 followed by " Cr", while zero or a positive value shows " Dr".
                        Lblgridbal.Text = Acdata.Acnm + " " + Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
                    End If
                End If
            End If
        Catch ex As Exception
            e.Valid = False
            e.ErrorText = ex.Message
        End Try
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Closing disposes the form directly.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The cursor's offset from the form's top-left is recorded. For example, cursor X 500 with
    ''' Left 420 gives mousex 80, so moving the cursor to 600 puts Left at 520.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        ' Releasing the button ends the drag, so later mouse moves no longer reposition the form.
        drag = False
    End Sub
   
    Private Sub Txtvou_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub

    ''' <summary>
    ''' Both balance labels are shown only while the checkbox is on. This matches the grid balance
    ''' lookup, which also runs only when it is checked.
    ''' </summary>
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F3 Then
            ' F3 opens the rep search, which works on TxtRc.
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' An empty rep code is allowed. A code that is not found cancels validation, keeping focus
        ' in TxtRc, and a found code shows the rep's name in Lblrep.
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
