' Checks codes typed into GridView2 against account, profit-centre and branch lookups and fills
' the row's related cells. It also drives a second grid, DgvOut, whose Select flag switches a
' bill's adjusted amount between the full bill amount and zero. The remaining handlers move the
' form by dragging its header panel and show or hide the balance labels. TxtPc is shared scratch
' space for every lookup. Each column branch writes the typed code into it, the search routine
' reads it and leaves the chosen code there, and an empty TxtPc after the search means nothing was
' picked.
Namespace allaNia
Partial Public Class BRMDRVOUXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the code typed into the focused grid cell. Setting e.Valid to False keeps the
    ''' editor open on the cell. Any exception rejects the cell, so a failed lookup does not
    ''' accept the typed value.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor
        Dim balance As Double = 0
        Try
            ' Only the account, profit-centre and branch columns are checked here, so an edit in
            ' any other column passes without a lookup.
            If GridView2.FocusedColumn.Name = "colAcCode" Then
                Try
                    ' A lone "." typed as the account moves focus to TxtNar and leaves the cell
                    ' valid with no lookup. The inner Try swallows failures of this test, so such
                    ' input goes on to the duplicate check.
                    If Trim(RnullS(e.Value)) = "." Then
                        TxtNar.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
                ' The row's account may not equal the header code in TxtCode after both are
                ' trimmed; the editor stays open with the error shown in LblError.
                If Trim(RnullS(e.Value)) = Trim(TxtCode.Text) Then
                    e.ErrorText = "Duplicate Code"
                    Me.LblError.Text = "Duplicate Code" : e.Valid = False : Exit Sub
                End If
                ' The typed code is placed in TxtPc so m_SrchAcmas can start from it and return
                ' its choice in the same box.
                TxtPc.Text = Trim(RnullS(e.Value))
                AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)

                ' On a failed lookup the search runs. A non-empty result is written to the cell
                ' and to e.Value, so the editor commits the chosen code. Acdata is then reloaded
                ' so the check below sees the chosen account.
                If Acdata.AcExists = False Then
                    m_SrchAcmas(TxtPc, "")
                    If Trim(Me.TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        AcdataFn.GetAcmas(Trim(TxtPc.Text), Acdata, DbService1)
                    Else
                        ' TxtPc is empty at this point, so the cell is blanked before TxtPc is
                        ' cleared and the editor is held open.
                        e.Value = "" : GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), TxtPc.Text) : TxtPc.Text = "" : e.Valid = False : Exit Sub
                    End If
                End If
                ' This is a second test rather than an Else, so a direct hit and a code chosen
                ' through the search both reach the fill step.
                If Acdata.AcExists Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                    ' RefNo takes the header cheque number only while blank, so a reference the
                    ' user typed is kept. ChequeNo and ChequeDt are overwritten on every
                    ' validation, with the date stored as text in yyyy-MM-dd form.
                    If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(TxtChn.Text))
                    End If
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(TxtChn.Text))
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(DtpChdt.Value, "yyyy-MM-dd"))
                End If
            ElseIf GridView2.FocusedColumn.Name = "colPCentre" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                ' The profit-centre column follows the same lookup, search and retry pattern as
                ' the account column, using Get_Profit and m_SrchPROFIT.
                ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                If Profitdata.PrExists = False Then
                    m_SrchPROFIT(Me.TxtPc)
                    If Trim(Me.TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        ProfitDataFn.Get_Profit(Trim(TxtPc.Text), Profitdata, DbService1)
                    Else
                        e.Value = "" : GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), TxtPc.Text) : TxtPc.Text = "" : e.Valid = False : Exit Sub
                    End If
                End If
                If Profitdata.PrExists Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                    ' The profit centre's name goes to the Name column, and Prid holds its id for
                    ' the row.
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)

                End If
            ElseIf GridView2.FocusedColumn.Name = "colBranch" Then
                TxtPc.Text = Trim(RnullS(e.Value))
                ' The branch column repeats the pattern with GetBrmas and m_SrchBranch, and its
                ' failure path also blanks the cell and keeps the editor open.
                BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                If Brdata.BrExists = False Then
                    m_SrchBranch(TxtPc, "")
                    If Trim(Me.TxtPc.Text) <> "" Then
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text)
                        GridView2.RefreshData()
                        e.Value = TxtPc.Text
                        BrdataFn.GetBrmas(Trim(TxtPc.Text), Brdata, DbService1)
                    Else
                        e.Value = "" : GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), TxtPc.Text) : TxtPc.Text = "" : e.Valid = False : Exit Sub

                    End If
                End If
                If Brdata.BrExists Then
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                    GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)
                    ' The balance is fetched only while ChkBalanc is ticked. It uses whatever
                    ' account code the row holds when the branch is validated, together with the
                    ' branch code and the dtpdt date.
                    If ChkBalanc.Checked = True Then
                        Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "<DB_USER>", "<DB_PASSWORD>")
                        ' A negative balance shows as credit, and zero or positive shows as debit.
                        ' For example, Clb = -1500 shows 1500 followed by " Cr". The row's account
                        ' is read again so the name shown belongs to this row.
                        AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                        Lblgridbal.Text = Acdata.Acnm & " " + Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True)) + IIf(Clb < 0, " Cr", " Dr")
                    End If
                End If
                Exit Sub
            End If
        Catch ex As Exception
            ' The exception message becomes the cell's error text, so the user sees why the edit
            ' was refused.
            e.Valid = False : e.ErrorText = ex.Message
        End Try
    End Sub

    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        ' Disposes the form directly rather than calling Close.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's top-left corner. For example, the cursor at X
    ''' 500 with Left 300 gives mousex 200.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' Subtracting the stored offset keeps the grabbed point under the pointer. With mousex
            ' 200 and the cursor moved to X 650, Left becomes 450.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        ' Clearing the flag stops later mouse moves over the header from shifting the form.
        drag = False

    End Sub

    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged



    End Sub
    Private Sub ChkBalanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanc.CheckedChanged

        ' Both balance labels follow the checkbox. The grid balance text itself is only refreshed
        ' during branch validation while the box is ticked.
        If ChkBalanc.Checked = True Then
            LblCashbal.Visible = True
            Lblgridbal.Visible = True
        Else
            LblCashbal.Visible = False
            Lblgridbal.Visible = False
        End If
    End Sub
    Private Sub DgvOut_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try

            ' Column index 6 is tested by position. The Select value is compared as the text
            ' "True"; when set, adjamt gets the bill amount formatted with m_IDecpos decimals, and
            ' otherwise adjamt and disamt are zeroed. Unlike the click handlers, this does not
            ' call Calc_Coltotal2.
            If e.ColumnIndex = 6 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then
                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True)
                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0 : DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops DataGridView from showing its default
    ''' error dialog for bad cell values.
    ''' </summary>
    Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        ' Escape sets the Esc flag for code elsewhere, re-enables the main and save frames, hides
        ' the outstanding frame and returns focus to GridView2.
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Framain.Enabled = True
            Frasave.Enabled = True
            FraOut.Visible = False
            Me.GridView2.Focus()

        End If
    End Sub

    Private Sub DgvOut_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick
        Try
            ' A click on the Select column toggles the current row's selection, then the totals
            ' are recomputed so they match the adjusted amounts.
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex <> DgvOut.Columns("Select").Index Then Exit Sub
            ' Deselecting zeroes both adjamt and disamt. Selecting sets only adjamt to the
            ' formatted bill amount and leaves disamt as it was.
            If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = True Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0 : DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True)
            End If

            Calc_Coltotal2()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvOut_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            ' Applies the same toggle as a single click on another column, comparing the selection
            ' as text.
            If DgvOut.HitTest(e.X, e.Y).ColumnIndex = DgvOut.Columns("Select").Index Then Exit Sub
            ' The selection is read as text here, while the single-click handler converts it with
            ' rnull and compares it with True.
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0 : DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True)
            End If
            Calc_Coltotal2()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub FraOut_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FraOut.Enter

    End Sub
End Class
End Namespace
