' Runs a debit journal voucher entry form: it loads a voucher by number, shows its lines in a
' DevExpress grid and totals them, and handles a separate bill collection grid. Leaving the
' voucher box loads the stored voucher into RctData and EditDt. scatter then copies that data to
' the header controls and rebuilds SpDt, the table behind GridView2. The collection grid (ColGrid)
' keeps LblAdj and LblBal current through Calc_Coltotal. Closing that grid with Escape or by
' leaving it writes back through CheckColtotal. Setting ColGrid.Tag to "Y" makes its handlers
' return early.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports System.Windows.Forms.DataGridViewCell
Namespace allaNia
Partial Public Class BRJVMDRXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header fields are filled only when Editing is set, so a new voucher keeps its cleared header
    ''' but still gets an empty, freshly bound grid from ClearFlex.
    ''' </summary>
    Public Sub scatter()
        Try
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt
                ' Calls the validating handlers directly so the account and branch lookups run for
                ' the loaded codes, the same as if the user had left those boxes.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' An existing voucher dated outside the entry window can be viewed but not saved;
                ' the date itself is left unchanged.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If

            End If
            ' ClearFlex replaces SpDt with a new table and rebinds the grid, so the rows below go
            ' into the table the grid now shows.
            ClearFlex()
            Dim DR As DataRow
            For Each DR In EditDt.Rows
                ' Values are positional and must follow the column order built in ClearFlex; the
                ' two cheque columns get no value here and stay at their defaults.
                SpDt.Rows.Add(
                   rnull(DR("le_sn")),
                   RnullS(DR("le_cod")),
                   RnullS(DR("ac_nm")),
                   RnullS(DR("le_bc")),
                   RnullS(DR("le_rn")),
                   rnull(DR("le_amt")),
                   RnullS(DR("le_rem")),
                   Rnulld(DR("le_cdt")),
                   RnullS(DR("le_flg")),
                   RnullS(DR("le_pc")),
                   RnullS(DR("pr_nm")),
                   RnullS(DR("ac_untyp")),
                   RnullS(DR("le_rc")),
                   rnull(DR("le_acid")),
                   rnull(DR("le_prid")),
                   rnull(DR("le_brid")))
            Next
            ' Recomputes LblTotal from the rows just added.
            Calc_Total()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Sums every non-zero adjamt in ColGrid into LblAdj and sets LblBal to LblCol minus LblAdj.
    ''' For example, LblCol 500 with adjustments 200 and 150 gives LblAdj 350 and LblBal 150.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim SlNo As Integer
            Dim ColTotal As Double
            ColTotal = 0
            SlNo = 0
            For Each Row As DataGridViewRow In ColGrid.Rows
                Dim amt As Double
                SlNo = SlNo + 1
                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    amt = rnull(Row.Cells("adjamt").Value)
                    ColTotal = ColTotal + amt
                End If
                ' Sel is driven by the amount: a row is ticked exactly when its adjamt is
                ' non-zero, so the Space toggle in ColGrid_KeyDown ends up consistent.
                If rnull(Row.Cells("adjamt").Value) <> 0 Then
                    Row.Cells("Sel").Value = True
                Else
                    Row.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(ColTotal, 13, m_IDecpos, True, "")
            ' Reads both labels back with Val, so the balance uses the formatted text, not
            ' ColTotal itself.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new, empty SpDt with the voucher line columns. The names here must match those used
    ''' by scatter, Gridview and Calc_Total.
    ''' </summary>
    Private Sub ClearFlex()

        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("Sn", GetType(Integer)))
        SpDt.Columns.Add(New DataColumn("AcCode", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Description", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Branch", GetType(String)))
        SpDt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        SpDt.Columns.Add(New DataColumn("DrAmount", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("Remark", GetType(String)))
        SpDt.Columns.Add(New DataColumn("ClDate", GetType(Date)))
        SpDt.Columns.Add(New DataColumn("Flg", GetType(String)))
        SpDt.Columns.Add(New DataColumn("PCentre", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Name", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Untyp", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Rc", GetType(String)))
        SpDt.Columns.Add(New DataColumn("Acid", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("Prid", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("Brid", GetType(Double)))
        SpDt.Columns.Add(New DataColumn("ChequeNo", GetType(String)))
        SpDt.Columns.Add(New DataColumn("ChequeDate", GetType(Date)))
        ' Gridview runs after the total, so Calc_Total reads GridView2 while it is still bound to
        ' its previous source.
        Calc_Total()
        Gridview()
    End Sub
    ''' <summary>
    ''' Binds SpDt to GridView2, hides the internal columns and sets up the amount column's
    ''' formatting and sum summaries. Any exception here is ignored, so a misspelt column name stops
    ''' the remaining setup without a message.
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

            ' The profit centre code and name columns are shown only when profit centres are
            ' turned on in m_Sysc.
            If m_Sysc.Profitcentre = False Then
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
            ' The numeric format follows m_IDecpos; with 2 decimal places this gives "N2" here and
            ' "{0:n2}" for the summaries below.
            GridView2.Columns("DrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("DrAmount").Width = 40
            Dim AmtCol As DevExpress.XtraGrid.Columns.GridColumn = GridView2.Columns("DrAmount")
            ' Clears the group summaries before adding one, so repeated rebinding through
            ' ClearFlex does not stack duplicate sums.
            GridView2.GroupSummary.Clear()
            Dim item1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            item1.FieldName = "DrAmount"
            item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            item1.ShowInGroupColumnFooter = AmtCol
            item1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView2.GroupSummary.Add(item1)
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Sums DrAmount over grid rows whose AcCode is not blank and shows the result in LblTotal.
    ''' Rows without an account code add nothing, even if they hold an amount.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Amt As Double
            Dim Tot As Double
            Dim ctr As Long
            Tot = 0
            For ctr = 0 To GridView2.DataRowCount
                If Trim(RnullS(GridView2.GetRowCellValue(ctr, "AcCode"))) <> "" Then
                    Amt = rnull(GridView2.GetRowCellValue(ctr, "DrAmount"))
                    Tot = Tot + Amt
                End If
            Next ctr
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new voucher. Save permission follows m_MJvDrRight, and the voucher box
    ''' gets the next number from RctDataFn.
    ''' </summary>
    Public Sub ClearAll()

        Try
            CmdSave.Enabled = m_MJvDrRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            Txtvou.Text = RctDataFn.Get_MJVDEBITVou(DbService1)
            ' Empties the current table, after which ClearFlex replaces it with a new one bound to
            ' the grid.
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Entering the voucher box resets the form. LastVou holds the next free number and becomes the
    ''' upper limit in Txtvou_Validating.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)
            ' When m_Gvouno is set, that voucher is loaded instead. It is reset to 0 so it is used
            ' once, and the sent Tab moves focus on, which runs Txtvou_Validating for it.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Loads the voucher whose number was typed. A number above LastVou or a blank box keeps focus
    ''' in the box, and 0 is treated as 1.
    ''' </summary>
    Private Sub Txtvou_Validating(sender As Object, e As CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving for the exit or close buttons skips validation so the form can close without
            ' a valid number.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = "1"
            End If

            ' Fills RctData with the header and EditDt with the lines. VouExists tells a stored
            ' voucher apart from a new number.
            RctDataFn.GetMJVDEBITVou(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
            Else
                ' With a branch code set for the session, a voucher from another branch is refused
                ' and focus stays in the box.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                Editing = True
                ' When m_Editvoucher is zero, existing vouchers stay read-only. Otherwise saving
                ' follows m_MJvDrRight, the right of this voucher.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MJvDrRight
                End If
            End If

            ' Runs for both new and existing vouchers, so the grid is rebuilt either way.
            scatter()

        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a date only if it is inside both the accounting period and the entry window. When
    ''' m_Backdays is non-zero, the date must also fall between m_Date minus (m_Backdays − 1) days
    ''' and m_Date.
    ''' </summary>
    Private Sub dtpdt_Validating(sender As Object, e As CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If

            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If

            If m_Backdays <> 0 Then
                ' Compares yyyyMMdd strings, which sort the same way as the dates. For example,
                ' with m_Backdays 3 and m_Date on the 10th, the 8th to the 10th are allowed.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") _
                    Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the collection totals current after each cell edit.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Checks the two adjustment columns (3 and 4): together, by absolute value, they may not
    ''' exceed column 2 rounded to m_IDecpos places.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                ' For example, column 2 at 100.004 with 2 decimals rounds to 100.00. Typing 60 in
                ' column 3 with 45 in column 4 gives 105, so the edit is rejected. A zero pair is
                ' always allowed by the second test.
                If ((Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos))) <
                (Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)))) And
                ((Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) <> 0) Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ((Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos))) <
                (Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)))) And
                ((Math.Abs(rnull(e.FormattedValue))) + (Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) <> 0) Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the collection grid: Space in column 8 switches a row's adjustment,
    ''' F12 fills column 3, and Escape tries to close the grid.
    ''' </summary>
    Private Sub ColGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    ' A ticked row is cleared to 0; an unticked row takes its full BillAmt.
                    ' Calc_Coltotal then sets Sel again from the new amount.
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ' RefreshEdit shows the new value in a cell that may still be in edit mode,
                    ' before the totals are recomputed.
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ' F12 copies the column 2 value of the current row into column 3.
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                ' Esc is read by ColGrid_LostFocus so that leaving after Escape also writes back
                ' the bills.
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
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' When LblBal is negative, meaning more was adjusted than collected, the adjusted total
    ''' replaces DrAmount on the focused voucher line. For example, LblCol 300 and LblAdj 350 give
    ''' −50, and DrAmount becomes 350. It returns False only if an exception occurs.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), Val(LblAdj.Text))
                Return True
            End If
            Return True
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Runs after Escape or when focus moves to another control. It applies CheckColtotal, passes
    ''' the row number and tags held on the labels to Fill_BillBack, then hides the collection panel
    ''' and re-enables the main panels.
    ''' </summary>
    Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() Then
                    Fill_BillBack(CInt(Val(Lblslno.Text)), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
                    FraCol.Visible = False
                    Framain.Enabled = True
                    Frasave.Enabled = True
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the totals whenever a row is left, so the labels stay correct even without a cell
    ''' edit.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then
            Exit Sub
        End If
        Calc_Coltotal()
    End Sub


End Class
End Namespace
