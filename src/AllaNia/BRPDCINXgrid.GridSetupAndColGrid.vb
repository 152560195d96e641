Imports System.ComponentModel
Imports DevExpress.Utils
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds SpDt to GridView2 and then sets up the columns by field name. Any exception is
    ''' swallowed, so if one step fails, the settings after it are not applied. Untyp, Rc, Acid,
    ''' Prid, Brid, ChequeNo, ChequeDate, ClDate and Flg are hidden from both the grid and the
    ''' customization form, while the edit handlers still read and write them by field name.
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

            ' When profit centres are turned off, the PCentre code and its Name column are both
            ' hidden.
            If m_Sysc.Profitcentre = False Then
                GridView2.Columns("PCentre").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns("PCentre").Visible = False
                GridView2.Columns("Name").OptionsColumn.ShowInCustomizationForm = False
                GridView2.Columns("Name").Visible = False
            End If
            GridView2.OptionsView.ColumnAutoWidth = True
            ' Description, Sn and Name cannot be edited or focused. Description and Name are
            ' filled from the account and profit-centre lookups, not typed.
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

            GridView2.Columns("DrAmount").DisplayFormat.FormatType = FormatType.Numeric
            GridView2.Columns("DrAmount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns("DrAmount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            ' Str puts a leading space before a positive number, so Trim is needed. With m_IDecpos
            ' = 2 the format string is "N2".
            GridView2.Columns("DrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("DrAmount").Width = 40

            GridView2.Columns("CrAmount").DisplayFormat.FormatType = FormatType.Numeric
            GridView2.Columns("CrAmount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns("CrAmount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView2.Columns("CrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("CrAmount").Width = 40

            ' Clearing first keeps repeated calls from adding duplicate group summaries. Each
            ' amount column gets a group-footer sum and a column-footer sum, both using m_IDecpos
            ' decimals.
            GridView2.GroupSummary.Clear()
            Dim groupSum1 As New DevExpress.XtraGrid.GridGroupSummaryItem
            groupSum1.FieldName = "DrAmount"
            groupSum1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            groupSum1.ShowInGroupColumnFooter = GridView2.Columns("DrAmount")
            groupSum1.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView2.GroupSummary.Add(groupSum1)
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("DrAmount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

            Dim groupSum2 As New DevExpress.XtraGrid.GridGroupSummaryItem
            groupSum2.FieldName = "CrAmount"
            groupSum2.SummaryType = DevExpress.Data.SummaryItemType.Sum
            groupSum2.ShowInGroupColumnFooter = GridView2.Columns("CrAmount")
            groupSum2.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            GridView2.GroupSummary.Add(groupSum2)
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.[True]
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Totals the credit and debit columns into LblTotal and LblDrTotal, with the net in TxtAmt.
    ''' Rows whose AcCode is blank add nothing, so a line holding only an amount does not count. The
    ''' edit handlers call this after each amount change.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim ArAmt As Double
            Dim DrTotal As Double = 0
            Dim CrTotal As Double = 0
            Dim i As Int64 = 0
            Dim k As Long
            k = GridView2.DataRowCount
            For i = 0 To k
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    ArAmt = rnull(GridView2.GetRowCellValue(i, "CrAmount"))
                    CrTotal = CrTotal + ArAmt
                    ArAmt = rnull(GridView2.GetRowCellValue(i, "DrAmount"))
                    DrTotal = DrTotal + ArAmt
                End If
            Next
            LblTotal.Text = TransformN(CrTotal, 12, m_IDecpos, True, "")
            LblDrTotal.Text = TransformN(DrTotal, 12, m_IDecpos, True, "")
            ' The net amount is credit minus debit; credits 500 and debits 200 give 300.
            TxtAmt.Text = Trim(TransformN(CrTotal - DrTotal, 12, m_IDecpos, True, ""))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry. Save is enabled only when m_MRvRight allows it. Txtvou
    ''' receives the number returned by RctDataFn.Get_MPDCINCNC, and clearing SpDt empties the grid
    ''' because it is the grid's data source.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_MRvRight
            TxtNar.Text = "" : TxtRem.Text = ""
            TxtChn.Text = "" : TxtAmt.Text = ""
            Txtvou.Text = RctDataFn.Get_MPDCINCNC(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every time the voucher box gets focus the form is cleared, so any unsaved entry is dropped.
    ''' LastVou records the highest number that Txtvou_Validating will accept.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A preset m_Gvouno is used once and then reset to 0. The TAB moves focus on, which
            ' runs Txtvou_Validating and loads that voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub

    Private Sub Txtvou_Validating(sender As Object, e As CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Moving to Exit or Close skips validation, so the form can be left even with a bad
            ' number.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' A number above LastVou is refused; with LastVou = 120, typing 121 cancels the focus
            ' change.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' GetPDCINCNC fills RctData and EditDt. A missing voucher is treated as a new entry,
            ' not an error.
            RctDataFn.GetPDCINCNC(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
                CmdSave.Enabled = m_MRvRight
            Else
                ' When the user is tied to a branch, a voucher belonging to another branch cannot
                ' be opened.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' An existing voucher has Save disabled when m_Editvoucher is 0, so it can be
                ' viewed but not changed.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MRvRight
                End If
            End If
            ' scatter runs for both new and existing vouchers, after Editing and Save have been
            ' set.
            scatter()
        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' The date must fall inside the accounting year and inside the entry window. Any exception is
    ''' swallowed, and the date is then accepted.
    ''' </summary>
    Private Sub dtpdt_Validating(sender As Object, e As CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Fixed-width yyyyMMdd strings compare in date order. With m_Backdays = 3 and
                ' m_Date on the 10th, only the 8th to the 10th pass.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True : Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Tag "Y" turns off bill-grid validation while the bill grid is being filled. Columns 3 and 4
    ''' together may not exceed the absolute value of column 2, rounded to m_IDecpos.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                ' For the cell being edited, the typed FormattedValue is used, and the other
                ' column's stored value is added to it. With column 2 = 1000 and column 4 = 300,
                ' typing 800 gives 1100 and is refused. A total of zero is always accepted.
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

    Private Sub ColGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Space on column 8 sets Adjamt to 0 while Sel is True, or else to the full BillAmt.
            ' The bill totals are then recalculated.
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells.Item("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            ' F12 on column 3 copies the column 2 amount into it, and F12 is consumed in every
            ' column.
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            ' Escape marks Esc. When CheckColtotal passes, the bill panel closes, the main and
            ' save frames are re-enabled, and focus goes back to the entry grid.
            If e.KeyCode = Keys.Escape Then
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
    ''' When LblBal is negative, the focused line's DrAmount is set to the LblAdj value. Both paths
    ''' return True, and only an exception leaves the default False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                GridView2.SetRowCellValue(GridView2.FocusedRowHandle, GridView2.Columns("DrAmount"), Val(LblAdj.Text))
                CheckColtotal = True
                Exit Function
            End If
            CheckColtotal = True
        Catch
        End Try
    End Function

    ''' <summary>
    ''' The bill panel is closed either after Escape or when focus has moved off ColGrid.
    ''' Fill_BillBack gets the line number, branch, bank and account id stored in the Lblslno text,
    ''' the Lblslno tag, the LblCabank tag and the TxtNar tag.
    ''' </summary>
    Private Sub ColGrid_LostFocus(sender As Object, e As EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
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
    ''' Totals are recalculated each time a bill row is left, unless the grid is being filled.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click
        Try
            ' A new voucher with no total and no first account has nothing to print, so focus goes
            ' back to the voucher number.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then Txtvou.Focus() : Exit Sub
            ' This is the same back-days window as dtpdt_Validating, checked again because the
            ' date may have been left unvalidated.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' Every line that has an account code must also have a branch. The message names the
            ' line by its Sn value.
            Dim i As Long
            For i = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(i, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            ' Totals are recomputed before saving so the saved amounts match the grid. Saving
            ' happens only when Save is enabled, so view-only vouchers print without saving. A
            ' failed save stops the print.
            Calc_Total()
            If CmdSave.Enabled = True Then
                If Not SaveData() Then Exit Sub
            End If
            Dim aRpt As New Rpt_Viewer
            Dim aReport As New ReportDocument
            Dim aTab As New DataTable
            ' The report data is read back by voucher number after saving, so the printout shows
            ' what is stored, not the form.
            aTab = RctDataFn.GetRPTMRVVouZENNOMEX(Val(Txtvou.Text), "65", DbService1)
            aReport.Load(Application.StartupPath & "\Reports\MRVOUCNC.rpt")
            aReport.SetDataSource(aTab)
            aReport.SetParameterValue("FIRM", m_sFirm)
            aReport.SetParameterValue("ADD", m_sFirmAdd)
            aReport.SetParameterValue("Chequeno", TxtChn.Text)
            ' The cheque date is printed only when a cheque number was entered.
            aReport.SetParameterValue("ChequeDt", IIf(Len(Trim(TxtChn.Text)) = 0, "", DtpChdt.Text))
            aRpt.CrptV.ReportSource = aReport
            aRpt.Show()
            ' After the viewer opens, the form is cleared and focus returns to the voucher number
            ' for the next entry.
            ClearAll()
            Txtvou.Focus()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

End Class
End Namespace
