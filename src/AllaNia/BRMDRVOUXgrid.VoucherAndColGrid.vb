' Runs a voucher entry form with two grids: SpDt is a DataTable shown in the DevExpress GridView2
' and holds the debit lines, and ColGrid is a DataGridView panel that spreads an amount over
' bills. ClearAll resets the header fields and fetches the next voucher number, then ClearFlex
' rebuilds SpDt and calls Calc_Total and Gridview. Validating the voucher number loads a stored
' voucher and calls scatter, and validating the date keeps it inside the accounting, entry and
' back-day windows. Edits in ColGrid refresh the adjusted and balance labels through
' Calc_Coltotal. Leaving ColGrid goes through CheckColtotal and hides the bill panel, and while
' ColGrid.Tag is "Y" the ColGrid handlers skip their work.
Imports System.ComponentModel
Namespace allaNia
Partial Public Class BRMDRVOUXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the non-zero adjamt cells into LblAdj and sets each row's Sel flag. LblBal is the
    ''' collected label less the adjusted label, so LblCol 500 with adjustments 200 and 150 gives
    ''' LblAdj 350 and LblBal 150. Errors are swallowed, which leaves the labels as they were.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim i As Integer
            Dim AdjAmt As Double
            Dim Curr As DataGridViewRow
            Dim LsAdjAmt As Double
            For Each Curr In ColGrid.Rows
                i = i + 1
                If rnull(Curr.Cells("adjamt").Value) <> 0 Then
                    AdjAmt = rnull(Curr.Cells("adjamt").Value)
                    LsAdjAmt = LsAdjAmt + AdjAmt
                End If
                ' Sel follows adjamt on every pass, so a row counts as selected exactly when it
                ' carries a non-zero adjustment. This is why the Space toggle only needs to change
                ' adjamt.
                If rnull(Curr.Cells("adjamt").Value) <> 0 Then
                    Curr.Cells("Sel").Value = True
                Else
                    Curr.Cells("Sel").Value = False
                End If
            Next

            LblAdj.Text = TransformN(LsAdjAmt, 13, m_IDecpos, True, "")
            ' The balance is worked out from the label texts through Val, so it depends on LblCol
            ' already holding the collected amount.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a fresh, empty SpDt. Gridview and Calc_Total refer to these column names as text, so
    ''' renaming a column here breaks them.
    ''' </summary>
    Private Sub ClearFlex()

        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("Sn", GetType(System.Int32)))
        SpDt.Columns.Add(New DataColumn("AcCode", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Description", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Branch", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("RefNo", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("DrAmount", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("Remark", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("ClDate", GetType(System.DateTime)))
        SpDt.Columns.Add(New DataColumn("Flg", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("PCentre", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Name", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Untyp", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Rc", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("Acid", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("Prid", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("Brid", GetType(System.Double)))
        SpDt.Columns.Add(New DataColumn("ChequeNo", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("ChequeDate", GetType(System.DateTime)))
        ' Calc_Total runs before the new table is bound, so it reads whatever GridView2 shows now.
        ' When ClearAll calls this, that table was already cleared and LblTotal ends up at zero.
        Calc_Total()
        Gridview()

    End Sub
    ''' <summary>
    ''' Binds SpDt to GridView2, hides the internal id, cheque and flag columns, and sets widths,
    ''' number formats and a DrAmount sum. Any error skips the rest of the setup without notice.
    ''' </summary>
    Private Sub Gridview()
        Try
            GridControl2.MainView = GridView2
            GridControl2.DataSource = SpDt
            GridView2.Columns("Untyp").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Untyp").Visible = False
            GridView2.Columns("Rc").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Rc").Visible = False
            GridView2.Columns("Acid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Acid").Visible = False
            GridView2.Columns("Prid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Prid").Visible = False
            GridView2.Columns("Brid").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Brid").Visible = False
            GridView2.Columns("ChequeNo").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("ChequeNo").Visible = False
            GridView2.Columns("ChequeDate").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("ChequeDate").Visible = False
            GridView2.Columns("ClDate").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("ClDate").Visible = False
            GridView2.Columns("Flg").OptionsColumn.ShowInCustomizationForm = False
            GridView2.Columns("Flg").Visible = False
            ' Profit-centre columns are shown only when the system setting enables profit centres.
            If Not m_Sysc.Profitcentre Then
                GridView2.Columns("PCentre").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns("PCentre").Visible = False
                GridView2.Columns("Name").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns("Name").Visible = False
            End If
            GridView2.OptionsView.ColumnAutoWidth = True
            GridView2.Columns("Description").OptionsColumn.AllowEdit = False
            GridView2.Columns("Description").OptionsColumn.AllowFocus = False
            GridView2.Columns("Sn").OptionsColumn.AllowEdit = False
            GridView2.Columns("Sn").OptionsColumn.AllowFocus = False
            GridView2.Columns("Sn").Caption = "SlNo"
            GridView2.Columns("Name").OptionsColumn.AllowEdit = False
            GridView2.Columns("Name").OptionsColumn.AllowFocus = False
            GridView2.Columns("Sn").Width = 5
            GridView2.Columns("AcCode").Width = 30
            GridView2.Columns("Branch").Width = 20

            GridView2.Columns("RefNo").Width = 45
            GridView2.Columns("DrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView2.Columns("DrAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("DrAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' The number of decimals comes from m_IDecpos, so m_IDecpos 2 gives the format "N2"
            ' here and "{0:n2}" in the summaries below.
            GridView2.Columns("DrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("DrAmount").Width = 40

            ' Clearing the group summaries first stops a second summary item being added each time
            ' ClearFlex rebinds the grid.
            GridView2.GroupSummary.Clear()
            Dim gi_drAmount As New DevExpress.XtraGrid.GridGroupSummaryItem
            gi_drAmount.FieldName = "DrAmount"
            gi_drAmount.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gi_drAmount.ShowInGroupColumnFooter = GridView2.Columns("DrAmount")
            gi_drAmount.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView2.GroupSummary.Add(gi_drAmount)
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            ' With sorting and filtering turned off, rows stay in entry order.
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds up DrAmount for the rows whose AcCode is not blank. With rows 100 (AcCode set), 50
    ''' (blank) and 25 (set), LblTotal shows 125.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim L As Long
            Dim Amount As Double
            Dim TotAmount As Double
            For L = 0 To GridView2.DataRowCount

                If Trim(RnullS(GridView2.GetRowCellValue(L, "AcCode"))) <> "" Then
                    Amount = rnull(GridView2.GetRowCellValue(L, "DrAmount"))
                    TotAmount = TotAmount + Amount
                End If
            Next
            LblTotal.Text = TransformN(TotAmount, 12, m_IDecpos, True, "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets the header text boxes and the line grid for a new voucher. CmdSave is turned back on
    ''' only when the user holds the voucher right.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_BRVOUMDRRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            ' The proposed voucher number comes from the data layer and is then read by
            ' Txtvou_GotFocus.
            Txtvou.Text = RctDataFn.Get_BRLASTVOUMDR(DbService1)
            SpDt.Clear()

            ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Close()

    End Sub


    ''' <summary>
    ''' Each time the voucher box gets focus, the whole form is cleared and LastVou records the
    ''' highest number the user may enter.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtvou.GotFocus

        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A pending m_Gvouno overrides the proposed number once and is then reset to 0. The
            ' Tab keystroke moves focus on, which triggers validation, so the voucher loads
            ' without user input. For example, m_Gvouno 15 sets LastVou to 15 and loads voucher
            ' 15.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch Myerror As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Rejects a blank number or one above LastVou. Otherwise it loads the voucher: a number not on
    ''' file starts a new entry, and a number on file opens it for editing if its branch matches.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating

        Try
            ' Focus on the exit or close buttons skips validation so the user can leave a field
            ' that holds bad data.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Return
            If Len(Trim(Txtvou.Text)) = 0 Then

                e.Cancel = True
                Exit Sub
            End If
            ' If LastVou is 42, entering 43 is cancelled and focus stays in the box.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetBRVOUMDR(Val(Txtvou.Text), RctData, EditDt, DbService1)

            If Not RctData.VouExists Then
                Editing = False
            Else
                ' The branch check applies only when a branch code is set for the session.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' When m_Editvoucher is 0, stored vouchers can be viewed but not saved.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_BRVOUMDRRight
                End If
            End If
            ' scatter is called for both new and existing vouchers.
            scatter()
        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' The date must fall inside the accounting year and the entry period. The first two checks
    ''' cancel without a message.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Return
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd strings, which sort in the same order as the
                ' dates. With m_Backdays 3 the allowed window runs from two days before m_Date up
                ' to m_Date, three days in all.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit

        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' In one row, column 3 plus column 4 (taken as absolute values) may not exceed the absolute
    ''' value of column 2 rounded to m_IDecpos. The cell being edited is read from FormattedValue
    ''' and the other cell from its stored value.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                ' If column 2 holds 100.004 with 2 decimals it rounds to 100.00, so 60 plus 50 is
                ' rejected. A total of zero always passes.
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) And Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) And Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Space on column 8 toggles the row: a selected row has its adjustment cleared, and an
            ' unselected row takes its full BillAmt. Calc_Coltotal then resets Sel to match.
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Return
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                ' F12 in column 3 copies the column 2 amount into it.
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Return
            ElseIf e.KeyCode = Keys.Escape Then
                Esc = True


                If CheckColtotal() Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    GridView2.Focus()
                Else
                    ColGrid.Focus()

                End If
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' When the adjusted total is larger than the collected amount (a negative balance), the
    ''' focused debit row's DrAmount is set to the adjusted total. For example, LblCol 300 and
    ''' LblAdj 350 give a balance of -50, and DrAmount becomes 350. Both branches return True, and
    ''' only an exception returns False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then

                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), Val(LblAdj.Text))
                Return True
            Else
                Return True
            End If

        Catch
        End Try

    End Function

    Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Acts when Escape was pressed or focus has moved to another control, which includes
            ' the case where no control is active.
            If Esc Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    ' The row serial, the Lblslno tag and the LblCabank and TxtNar tags are passed
                    ' to Fill_BillBack before the panel is hidden.
                    Fill_BillBack(CInt(Val(Lblslno.Text)), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If

            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Recomputes the labels before a row is left, so they reflect the last edited row.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag <> "Y" Then
            Calc_Coltotal()

        End If
    End Sub

End Class
End Namespace
