' Manages the credit-line grid and a bill-adjustment grid on a voucher entry form. GridView2 shows
' credit lines held in the DataTable SpDt, and the ColGrid panel (FraCol) lets the user set adjamt
' values for individual bills. ClearAll resets the form and rebuilds SpDt through ClearFlex, which
' builds the columns, totals them with Calc_Total and binds and configures the view in Gridview.
' Entering the voucher number box fills it from RctDataFn.Get_BRLASTVOUMCR, and leaving the box
' loads that voucher and decides whether the form is editing and whether Save is enabled. In the
' bill panel, Calc_Coltotal keeps LblAdj, LblBal and the Sel checkboxes in step with adjamt, and
' on Escape or loss of focus CheckColtotal may write the adjusted total back to the focused credit
' line before the panel closes.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports System.Drawing.Printing
Namespace allaNia
Partial Public Class BRMCRVOUXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the bill panel totals from every ColGrid row. For example, adjamt values 100, 0
    ''' and 50 give Tot = 150 and Sel = True, False, True. With LblCol showing 200, LblBal then
    ''' shows 50. Any exception is swallowed, leaving the labels unchanged.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim Amount As Double
            Dim I As Integer = 0
            Dim Tot As Double = 0
            For Each MyRow As DataGridViewRow In ColGrid.Rows
                I = I + 1
                If rnull(MyRow.Cells("adjamt").Value) <> 0 Then
                    Amount = rnull(MyRow.Cells("adjamt").Value)
                    Tot = Tot + Amount
                End If
                ' Sel is derived from adjamt rather than kept separately, so the Space toggle in
                ' ColGrid_KeyDown only has to change adjamt.
                If rnull(MyRow.Cells("adjamt").Value) <> 0 Then
                    MyRow.Cells("Sel").Value = True
                Else
                    MyRow.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Tot, 13, m_IDecpos, True, "")
            ' The balance is collected minus adjusted, read back from the label texts. A negative
            ' value means more was adjusted than collected, which is the case CheckColtotal acts
            ' on.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Replaces SpDt with a new, empty table that has the full credit-line schema. Gridview binds
    ''' to columns by these names, so any renamed or removed column here must also change there.
    ''' </summary>
    Private Sub ClearFlex()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New System.Data.DataColumn("Sn", GetType(Int32)))
        SpDt.Columns.Add(New System.Data.DataColumn("AcCode", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Description", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Branch", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("RefNo", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("CrAmount", GetType(Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("Remark", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("ClDate", GetType(Date)))
        SpDt.Columns.Add(New System.Data.DataColumn("Flg", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("PCentre", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Name", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Untyp", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Rc", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("Acid", GetType(Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("Prid", GetType(Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("Brid", GetType(Double)))
        SpDt.Columns.Add(New System.Data.DataColumn("ChequeNo", GetType(String)))
        SpDt.Columns.Add(New System.Data.DataColumn("ChequeDate", GetType(Date)))

        ' The total is recomputed before Gridview rebinds GridControl2 to the new table.
        Calc_Total()
        Gridview()
    End Sub

    ''' <summary>
    ''' Binds GridControl2 to SpDt and configures GridView2. Errors from missing columns are
    ''' swallowed, so the remaining settings after a failure are skipped without notice.
    ''' </summary>
    Private Sub Gridview()
        Try


            GridControl2.MainView = GridView2
            GridControl2.DataSource = SpDt
            ' The id, cheque, date and flag columns stay in the table for saving and lookups but
            ' are hidden and removed from the column chooser so users cannot show them.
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

            ' The profit-centre columns PCentre and Name are shown only when m_Sysc.Profitcentre
            ' is set.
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
            GridView2.Columns("CrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView2.Columns("CrAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("CrAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' Numeric format follows the configured decimal places. For example, m_IDecpos = 2
            ' gives "N2" here and "{0:n2}" in both summaries below.
            GridView2.Columns("CrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("CrAmount").Width = 40

            ' Create a group summary item to calculate the sum of the "CrAmount" column in each group row
            Dim groupSummaryItem1 As New GridGroupSummaryItem()
            groupSummaryItem1.FieldName = "CrAmount"
            groupSummaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            groupSummaryItem1.ShowInGroupColumnFooter = GridView2.Columns("CrAmount")
            groupSummaryItem1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            ' The group summary is cleared before it is added, so rebinding through ClearFlex does
            ' not stack duplicate sum items.
            GridView2.GroupSummary.Clear()
            GridView2.GroupSummary.Add(groupSummaryItem1)

            ' This is the column footer total, separate from the per-group sum above.
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            ' Sorting and filtering are turned off, so grid row order stays the same as SpDt
            ' order, which the index-based loop in Calc_Total reads.
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sums CrAmount into LblTotal over rows whose AcCode is not blank. For example, rows (A1,
    ''' 100), (blank, 40) and (B2, 60) give 160.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Amount As Double
            Dim Tctot As Double = 0
            Dim I As Long = 0
            Dim Lastrow As Long
            Dim Jtot As Double = 0
            Lastrow = GridView2.DataRowCount
            For I = 0 To Lastrow

                If Trim(RnullS(GridView2.GetRowCellValue(I, "AcCode"))) <> "" Then
                    Amount = rnull(GridView2.GetRowCellValue(I, "CrAmount"))
                    Tctot = Tctot + Amount
                End If
            Next
            LblTotal.Text = TransformN(Tctot, 12, m_IDecpos, True, "")

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the entry fields and reloads the voucher number. CmdSave is re-enabled according to
    ''' m_BRVOUMCRRight, because Txtvou_Validating may have disabled it for an existing voucher.
    ''' </summary>
    Public Sub ClearAll()
        Try

            CmdSave.Enabled = m_BRVOUMCRRight


            TxtNar.Text = ""
            TxtRem.Text = ""

            TxtChn.Text = ""
            Txtvou.Text = RctDataFn.Get_BRLASTVOUMCR(DbService1)
            SpDt.Clear()
            ClearFlex()


        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub


    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the voucher box gains focus, the whole form is cleared. LastVou records the
    ''' highest number Txtvou_Validating will accept.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            ' A zero or non-numeric result becomes 1, so LastVou is at least 1.
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A positive m_Gvouno is a voucher number passed in from elsewhere. It raises LastVou
            ' to that number, is reset to 0 so it is used once, and the Tab keystroke moves focus
            ' off the box, which triggers Txtvou_Validating to load it.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Loads the voucher whose number is typed. Focus stays in the box while the number is blank,
    ''' above LastVou, from another branch, or fails to load.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Moving to Exit or the header close button skips validation, so the form can be
            ' closed with an invalid number.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Return

            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' GetBRVOUMCR fills RctData and EditDt for the number. RctData.VouExists decides
            ' between new entry (Editing = False) and editing an existing voucher.
            RctDataFn.GetBRVOUMCR(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
            Else
                ' The branch check applies only when m_BranchCode is not blank. When it is blank,
                ' vouchers from any branch can be opened.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                Editing = True
                ' When m_Editvoucher is 0, existing vouchers open with Save disabled; otherwise
                ' the user's m_BRVOUMCRRight decides.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_BRVOUMCRRight
                End If
            End If
            ' scatter runs for both new and existing vouchers after Editing has been set.
            scatter()


        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the voucher date inside the account period and the entry period, and optionally within
    ''' a back-days window ending at m_Date.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles dtpdt.Validating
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
                ' The window covers m_Backdays days including m_Date. For example, m_Backdays = 3
                ' and m_Date on the 10th allow the 8th to the 10th. Fixed-width yyyyMMdd strings
                ' compare in date order.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Totals are refreshed after every finished cell edit so the labels track adjamt.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit

        Calc_Coltotal()
    End Sub


    ''' <summary>
    ''' Column 2 holds a row's full amount, and columns 3 and 4 together may not exceed it. For
    ''' example, column 2 = 100 and column 4 = 30 rejects 80 in column 3 (110 &gt; 100). A total of
    ''' 0 is always accepted.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating

        Try
            ' While ColGrid.Tag is "Y", this and the other ColGrid handlers do nothing.
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""

            If e.ColumnIndex = 3 Then

                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(4, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid(3, e.RowIndex).Value)) = 0 Then

                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Space on column 8 toggles a bill, F12 on column 3 copies the full amount from column 2, and
    ''' Escape tries to close the bill panel.
    ''' </summary>
    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            '''********Rtn-Note-MC-AC-00002*************
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ' A selected bill is cleared to 0, and an unselected one takes its whole
                        ' BillAmt. Calc_Coltotal then sets Sel to match.
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            '''********End-Rtn-Note-MC-AC-00002*************
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                ' Esc is set so that ColGrid_LostFocus, fired when focus moves to GridView2, also
                ' runs its write-back.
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
    ''' When the adjusted total exceeds the collected amount (LblBal below 0), the adjusted total is
    ''' written to the focused GridView2 row's CrAmount. For example, collected 100 and adjusted 120
    ''' sets CrAmount to 120. Both branches return True, and the Catch returns False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean

        Try
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("CrAmount"), Val(LblAdj.Text))
                Return True
            Else
                Return True
            End If
        Catch
        End Try
    End Function


    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            ' The write-back runs when Escape was pressed or focus has moved to another control.
            ' Fill_BillBack receives the row number and values held in the Tag properties of
            ' Lblslno, LblCabank and TxtNar.
            If Esc Or Me.ActiveControl?.Name <> "ColGrid" Then

                If CheckColtotal() Then
                    Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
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
    ''' Totals are refreshed again before leaving a row, which covers values changed without a
    ''' finished cell edit.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub

End Class
End Namespace
