' Validates edits in three GridView2 columns (account, profit centre, branch) by looking each code
' up in its master table through DbService1. TxtPc serves as a scratch box: it holds the typed
' code before the lookup, and after a search routine runs its text decides the outcome. A
' non-empty search result replaces the edited value, and an empty one rejects the edit. The rest
' of the file handles the header buttons, dragging the form by PnlHeader through the shared drag,
' mousex and mousey fields, the balance-label toggle, and the DgvOut bill grid. In DgvOut,
' selecting a row copies billamt into adjamt, clearing it zeroes adjamt and disamt, and
' Calc_Coltotal2 then recomputes totals.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraGrid.Views.Base
Namespace allaNia
Partial Public Class ContraXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler dispatches on the focused column's designer Name (colAcCode), while
    ''' SetRowCellValue addresses columns by field name (AcCode), so both names must match the grid
    ''' designer. Any exception inside is caught and ignored, so the edit keeps whatever validity it
    ''' had at that point.
    ''' </summary>
    Private Sub GridView2_ValidatingEditor(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView2.ValidatingEditor

        Dim Bal As Double = 0

        Try
            Select Case GridView2.FocusedColumn.Name

                Case "colAcCode"

                    Try
                        ' A lone "." in the account cell moves focus to TxtNar and leaves the edit
                        ' valid without any lookup. If this test throws, the inner Try lets the
                        ' code fall through to the checks below.
                        If Trim(RnullS(e.Value)) = "." Then

                            TxtNar.Focus()
                            Exit Sub

                        End If
                    Catch ex As Exception
                    End Try

                    ' An account code equal to TxtCode after trimming both is rejected, and the
                    ' message is shown both in LblError and as the editor's error text.
                    If Trim(RnullS(e.Value)) = Trim(TxtCode.Text) Then
                        Me.LblError.Text = "Duplicate Code"
                        e.ErrorText = Me.LblError.Text
                        e.Valid = False
                        Exit Sub
                    Else

                        ' TxtPc is loaded with the typed code before the lookup, because its text
                        ' after m_SrchAcmas decides whether the cell is replaced or cleared.
                        TxtPc.Text = Trim(RnullS(e.Value))
                        AcdataFn.GetAcmas(Trim(RnullS(e.Value)), Acdata, DbService1)
                        If Not Acdata.AcExists Then
                            ' The search is filtered to AC_UNTYP 'CA' or 'BA', the same two types
                            ' enforced for an account that is found directly.
                            m_SrchAcmas(Me.TxtPc, "AC_UNTYP IN ('CA','BA')")

                            If Trim(Me.TxtPc.Text) <> "" Then

                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Me.TxtPc.Text)
                                GridView2.RefreshData()
                                ' Setting e.Value makes the editor commit the searched code
                                ' instead of the typed one. The SetRowCellValue before it has
                                ' already written the same text to the row.
                                e.Value = Me.TxtPc.Text
                                Exit Sub

                            Else
                                ' An empty search result clears the cell (TxtPc is still empty
                                ' when written back) and marks the edit invalid.
                                e.Value = ""
                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Me.TxtPc.Text)
                                Me.TxtPc.Text = ""
                                e.Valid = False
                                Exit Sub
                            End If
                        Else
                            ' A found account must have AcUntyp "CA" or "BA". For example, type
                            ' "CA" passes and any other type shows the message and fails
                            ' validation.
                            If Acdata.AcUntyp <> ("CA") And Acdata.AcUntyp <> ("BA") Then
                                MsgBox("Invalid A/c Code")
                                e.Valid = False
                                Exit Sub
                            End If

                            ' Fills the row from the master record: the code, Description as Acnm
                            ' and Acpl joined by a space, the type and Acid.
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode"), Acdata.Accod)
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Description"), Acdata.Acnm & " " & Acdata.Acpl)
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Untyp"), Acdata.AcUntyp)
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Acid"), Acdata.Acid)
                            ' RefNo takes the cheque number only when it is empty, so an existing
                            ' reference survives re-validating the account. ChequeNo and ChequeDt
                            ' are overwritten every time from TxtChn and DtpChdt.
                            If Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo")))) = "" Then

                                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("RefNo"), Trim(Me.TxtChn.Text))

                            End If
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeNo"), Trim(Me.TxtChn.Text))
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("ChequeDt"), Format(Me.DtpChdt.Value, "yyyy-MM-dd"))


                            Exit Sub

                        End If

                    End If

                ' The profit-centre column follows the same lookup, search and accept-or-reject
                ' steps as the account column, but with no type check and no filter passed to the
                ' search.
                Case "colPCentre"

                    TxtPc.Text = Trim(RnullS(e.Value))
                    ProfitDataFn.Get_Profit(Trim(RnullS(e.Value)), Profitdata, DbService1)
                    If Not Profitdata.PrExists Then
                        m_SrchPROFIT(Me.TxtPc)

                        If Trim(Me.TxtPc.Text) <> "" Then

                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Me.TxtPc.Text)
                            GridView2.RefreshData()
                            e.Value = Me.TxtPc.Text
                            Exit Sub

                        Else
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("PCentre"), Me.TxtPc.Text)
                            Me.TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Pcentre"), Profitdata.Prcod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Name"), Profitdata.Prnm)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Prid"), Profitdata.Prid)

                    End If

                ' The branch column uses the same lookup steps, and m_SrchBranch receives an empty
                ' filter.
                Case "colBranch"

                    TxtPc.Text = Trim(RnullS(e.Value))
                    BrdataFn.GetBrmas(Trim(RnullS(e.Value)), Brdata, DbService1)
                    If Not Brdata.BrExists Then
                        m_SrchBranch(Me.TxtPc, "")

                        If Trim(Me.TxtPc.Text) <> "" Then

                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Me.TxtPc.Text)
                            GridView2.RefreshData()
                            e.Value = Me.TxtPc.Text
                            Exit Sub

                        Else
                            e.Value = ""
                            GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Me.TxtPc.Text)
                            Me.TxtPc.Text = ""
                            e.Valid = False
                            Exit Sub
                        End If
                    Else
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch"), Brdata.Brcod)
                        GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Brid"), Brdata.Brid)

                    End If
                    ' Reached only when the branch exists in the master, because both search
                    ' outcomes exit above. The balance is fetched for the row's AcCode and Branch
                    ' as of the dtpdt date.
                    If ChkBalanc.Checked Then

                        Clb = DbService1.fDGetbalance(m_Constring, Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Format(dtpdt.Value, "yyyy-MM-dd"), Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("Branch")))), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                        AcdataFn.GetAcmas(Trim(RnullS(GridView2.GetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("AcCode")))), Acdata, DbService1)
                        ' The sign picks the suffix. A negative Clb is shown as its absolute value
                        ' with " Cr", and zero or positive with " Dr". For example, Clb = -250
                        ' gives the account name, 250 formatted to m_IDecpos decimals, and " Cr".
                        Lblgridbal.Text = (Acdata.Acnm & " " & Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, ""))) + IIf(Clb < 0, " Cr", " Dr")
                    End If

                    Exit Sub

                Case Else

            End Select

        Catch ex As Exception


        End Try
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click

        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Disposes the form directly, which removes it from the screen and releases its controls.
    ''' </summary>
    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner in screen coordinates. For
    ''' example, cursor X 500 with Left 300 gives mousex 200.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown

        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    ''' <summary>
    ''' While drag is set, moving the form keeps the grab offset constant, so the header stays under
    ''' the cursor.
    ''' </summary>
    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove

        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp

        drag = False

    End Sub


    Private Sub Txtvou_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txtvou.TextChanged

    End Sub

    ''' <summary>
    ''' Shows or hides both balance labels together. Lblgridbal text is refreshed only by branch
    ''' validation while the box is checked.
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

    Private Sub DgvOut_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellLeave
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only a change in column index 6 acts. The Select cell is compared as the text "True"; a
    ''' match copies billamt into adjamt, and anything else zeroes adjamt and disamt. The test reads
    ''' row e.RowIndex, but the writes go to CurrentRow.
    ''' </summary>
    Private Sub DgvOut_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOut.CellValueChanged
        Try
            If e.ColumnIndex = 6 Then
                If Trim(RnullS(DgvOut.Rows(e.RowIndex).Cells("Select").Value)) = "True" Then

                    DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
                Else
                    DgvOut.CurrentRow.Cells("adjamt").Value = 0
                    DgvOut.CurrentRow.Cells("disamt").Value = 0
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError with an empty body stops DataGridView from showing its default error
    ''' dialog for bad cell values.
    ''' </summary>
    Private Sub DgvOut_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvOut.DataError
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Escape sets Esc, re-enables Framain and Frasave, hides the FraOut bill panel and returns
    ''' focus to GridView2.
    ''' </summary>
    Private Sub DgvOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOut.KeyDown
        If e.KeyCode = Keys.Escape Then
            Esc = True
            Me.Framain.Enabled = True
            Me.Frasave.Enabled = True
            Me.FraOut.Visible = False
            GridView2.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Each click toggles the current row's Select cell. Going from ticked to unticked zeroes
    ''' adjamt and disamt, and going from unticked to ticked copies billamt into adjamt. Totals are
    ''' recomputed after either case.
    ''' </summary>
    Private Sub DgvOut_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseClick

        Try
            If rnull(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = True Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If

            Calc_Coltotal2()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Performs the same toggle as a single click, but here Select is tested as the text "True"
    ''' rather than compared with True.
    ''' </summary>
    Private Sub DgvOut_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DgvOut.MouseDoubleClick
        Try
            If RnullS(DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value) = "True" Then
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = False
                DgvOut.CurrentRow.Cells("adjamt").Value = 0
                DgvOut.CurrentRow.Cells("disamt").Value = 0
            Else
                DgvOut.Rows(DgvOut.CurrentRow.Index).Cells("Select").Value = True
                DgvOut.CurrentRow.Cells("adjamt").Value = TransformN(rnull(DgvOut.CurrentRow.Cells("billamt").Value), 15, m_IDecpos, True, "")
            End If
            Calc_Coltotal2()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FraOut_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FraOut.Enter
    End Sub
End Class
End Namespace
