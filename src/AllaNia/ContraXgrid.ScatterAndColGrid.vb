' Implements a voucher entry form: typing a voucher number loads its header into the text boxes
' and its lines into SpDt, which is bound to GridView2 and totalled into LblTotal. ClearFlex
' rebuilds SpDt's schema and Gridview binds and lays it out, so both run before rows are added. A
' separate ColGrid panel adjusts amounts against bills, keeping adjusted and balance labels
' current and writing a total back to the focused line when the panel closes. State shared across
' handlers includes SpDt, Editing, LastVou, Esc and ColGrid.Tag, where "Y" makes the ColGrid
' handlers do nothing.
Imports System.Data.SqlClient
Imports System.ComponentModel
Namespace allaNia
Partial Public Class ContraXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header controls are filled from RctData only when Editing is true; the line grid is always
    ''' rebuilt from EditDt, so a new voucher gets whatever rows EditDt holds.
    ''' </summary>
    Public Sub scatter()
        Dim Dr As DataRow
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
                ' Calls the validating handlers directly with a Nothing argument, so they run as
                ' if the user had left those fields.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A loaded voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            ' Replaces SpDt with a fresh empty table, so lines from the previously loaded voucher
            ' do not pile up.
            ClearFlex()
            Dim DrDest() As Object
            For Each Dr In EditDt.Rows
                With SpDt.Rows
                    ' Values are matched to SpDt columns by position, so this order must follow
                    ' ClearFlex. There are 16 values for 18 columns, so ChequeNo and ChequeDate
                    ' stay empty.
                    DrDest = {Rnull(Dr("le_sn")), RnullS(Dr("le_cod")), RnullS(Dr("ac_nm")), RnullS(Dr("le_bc")), _
                    RnullS(Dr("le_rn")), Rnull(Dr("le_amt")), RnullS(Dr("le_rem")), Rnulld(Dr("le_cdt")), RnullS(Dr("le_flg")), _
                    RnullS(Dr("le_pc")), RnullS(Dr("pr_nm")), RnullS(Dr("ac_untyp")), RnullS(Dr("le_rc")), _
                    Rnull(Dr("le_acid")), Rnull(Dr("le_prid")), Rnull(Dr("le_brid"))}
                    .Add(DrDest)

                End With
            Next
            ' Totals only after every row is added, because Calc_Total reads the bound grid view.
            Calc_Total()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Sums the adjamt cells of ColGrid into LblAdj and sets LblBal to LblCol minus that sum. For
    ''' example, collected 1000 with rows adjusting 300 and 200 gives adjusted 500 and balance 500.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim Amount As Double
            Dim N As Integer = 0
            Dim Adjamt As Double = 0
            Dim Dr As DataGridViewRow
            For Each Dr In ColGrid.Rows
                N += 1
                If Rnull(Dr.Cells("adjamt").Value) <> 0 Then
                    Amount = Rnull(Dr.Cells("adjamt").Value)
                    Adjamt += Amount
                End If
                ' Sel is derived from the amount: any nonzero adjamt ticks the row and zero
                ' unticks it, overriding whatever was there.
                If Rnull(Dr.Cells("adjamt").Value) <> 0 Then
                    Dr.Cells("Sel").Value = True
                Else
                    Dr.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Adjamt, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Creates a new DataTable whose 18 columns, in this order, are the positional layout that
    ''' scatter relies on. It then totals and rebinds the grid.
    ''' </summary>
    Private Sub ClearFlex()
        SpDt = New DataTable
        Dim DtCol As DataColumn
        SpDt.Clear()
        DtCol = New DataColumn("Sn", System.Type.GetType("System.Int32"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("AcCode", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Description", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Branch", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("RefNo", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("CrAmount", System.Type.GetType("System.Double"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Remark", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("ClDate", System.Type.GetType("System.DateTime"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Flg", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("PCentre", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Name", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Untyp", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Rc", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Acid", System.Type.GetType("System.Double"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Prid", System.Type.GetType("System.Double"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("Brid", System.Type.GetType("System.Double"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("ChequeNo", System.Type.GetType("System.String"))
        SpDt.Columns.Add(DtCol)
        DtCol = New DataColumn("ChequeDate", System.Type.GetType("System.DateTime"))
        SpDt.Columns.Add(DtCol)
        ' Runs before Gridview rebinds, so it totals whatever GridView2 is bound to at that
        ' moment; scatter totals again once rows are loaded.
        Calc_Total()
        Gridview()
    End Sub
    ''' <summary>
    ''' Binds SpDt to GridView2 and hides the internal columns from both the view and the column
    ''' chooser. Any exception is swallowed, so a failure leaves the remaining settings unapplied.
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
            ' Profit centre code and name columns are shown only when profit centre accounting is
            ' enabled.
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
            ' Name stays read-only even when visible, because it is a looked-up name rather than
            ' an entry field.
            GridView2.Columns("Name").OptionsColumn.AllowEdit = False
            GridView2.Columns("Name").OptionsColumn.AllowFocus = False
            ' With ColumnAutoWidth on, these widths act as proportions of the grid width rather
            ' than pixel sizes.
            GridView2.Columns("Sn").Width = 5
            GridView2.Columns("AcCode").Width = 30
            GridView2.Columns("Branch").Width = 20
            GridView2.Columns("RefNo").Width = 45
            GridView2.Columns("CrAmount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView2.Columns("CrAmount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView2.Columns("CrAmount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' Str puts a leading space before positive numbers, hence Trim; with m_IDecpos 2 the
            ' format string becomes "N2".
            GridView2.Columns("CrAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView2.Columns("CrAmount").Width = 40
            Dim Summary As New DevExpress.XtraGrid.GridGroupSummaryItem
            Summary.FieldName = "CrAmount"
            Summary.SummaryType = DevExpress.Data.SummaryItemType.Sum
            Summary.ShowInGroupColumnFooter = GridView2.Columns("CrAmount")
            Summary.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            ' Cleared first because ClearFlex, and so this routine, runs on every reload; without
            ' it, group summaries would be added again each time.
            GridView2.GroupSummary.Clear()
            GridView2.GroupSummary.Add(Summary)

            ' Adds a footer sum of CrAmount, in addition to the per-group sum above, using the
            ' same decimal places.
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView2.Columns.ColumnByFieldName("CrAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            ' Sorting and filtering are off, so displayed rows keep SpDt order and the Sn
            ' sequence.
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds CrAmount only for rows with a nonblank AcCode. Rows 101 at 500, 102 at 250 and a
    ''' blank-code row at 100 total 750.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Amount As Double
            Dim Total As Double = 0
            Dim LineCount As Double = 0
            Dim N As Long
            For N = 0 To GridView2.DataRowCount
                If Trim(RnullS(Me.GridView2.GetRowCellValue(N, "AcCode"))) <> "" Then
                    Amount = rnull(Me.GridView2.GetRowCellValue(N, "CrAmount"))
                    Total += Amount
                End If
            Next
            LblTotal.Text = TransformN(Total, 12, m_IDecpos)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. Save depends on m_ContraRight and the next voucher number
    ''' comes from the service. SpDt must already exist for the Clear call; ClearFlex then replaces
    ''' it.
    ''' </summary>
    Public Sub ClearAll()
        Try

            CmdSave.Enabled = m_ContraRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            Txtvou.Text = RctDataFn.Get_ContraVouNo(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ' Entering the field always clears the form, so returning to the voucher number
            ' discards unsaved lines.
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            ' LastVou holds the next new number and is the upper limit the Validating handler
            ' accepts.
            LastVou = Val(Txtvou.Text)
            ' A preset number in m_Gvouno is used once and reset to 0. The TAB moves focus on, so
            ' Validating loads that voucher.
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
    ''' Accepts any number up to LastVou. If LastVou is 57, entering 60 is refused, 57 starts a new
    ''' voucher and 12 loads voucher 12. Loading goes through GetContraVou and then scatter.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving toward the exit or close buttons skips validation, so the form can close
            ' with an invalid number.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then e.Cancel = True : GoTo exitsub
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : GoTo exitsub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetContraVou(Val(Txtvou.Text), RctData, EditDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
            Else
                ' Len returns a number that VB treats as True when nonzero, so the branch check
                ' runs only when a branch code is set.
                If Len(Trim(m_BranchCode)) Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        GoTo exitsub
                    End If
                End If
                Editing = True
                ' Saving an existing voucher needs m_Editvoucher to be nonzero and then follows
                ' m_MJvCrRight.
                If m_Editvoucher = 0 Then CmdSave.Enabled = False Else CmdSave.Enabled = m_MJvCrRight
            End If
            scatter()
exitsub:
        Catch
            ' Any failure while loading keeps focus in the voucher number field.
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' The date must fall inside the accounting year and the entry window, which are refused
    ''' without a message. When m_Backdays is nonzero it must also lie within that many days ending
    ''' at m_Date.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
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
                ' Dates are compared as yyyyMMdd strings so times are ignored and text order
                ' equals date order. With m_Backdays 3 and m_Date on the 10th, the 8th to the 10th
                ' are allowed.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch
        End Try
    End Sub
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub
    ''' <summary>
    ''' Columns 3 and 4 are amounts whose absolute values together may not exceed column 2, rounded
    ''' to m_IDecpos. With column 2 at 100 and column 4 at 30, typing 80 in column 3 is refused and
    ''' 70 is accepted. A combined zero is always allowed.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(Rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(Rnull(e.FormattedValue)) + Math.Abs(Rnull(ColGrid(4, e.RowIndex).Value)) And Math.Abs(Rnull(e.FormattedValue)) + Math.Abs(Rnull(ColGrid(4, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(Rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(Rnull(e.FormattedValue)) + Math.Abs(Rnull(ColGrid(3, e.RowIndex).Value)) And Math.Abs(Rnull(e.FormattedValue)) + Math.Abs(Rnull(ColGrid(3, e.RowIndex).Value)) <> 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
    Private Sub ColGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Space on column 8 toggles the row: a ticked row has its amount set to zero,
            ' otherwise the amount takes BillAmt. Calc_Coltotal then sets Sel again from that
            ' amount.
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Calc_Coltotal()
                    Exit Sub
                End If
            End If
            ' F12 on column 3 copies column 2 into it, the largest amount the validation allows
            ' when column 4 is empty.
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                ' Esc records that the panel was closed by key, which ColGrid_LostFocus also
                ' checks.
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
    ''' When the adjusted total exceeds the collected amount, so the balance is negative, the
    ''' adjusted total is written into CrAmount on the focused main-grid row. Collected 500 and
    ''' adjusted 600 set CrAmount to 600. An exception returns the default False, which makes
    ''' callers keep focus in ColGrid.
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
    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Acts only after Esc or when focus has moved to another control, then writes back
            ' using the values stored in Lblslno, LblCabank.Tag and TxtNar.Tag.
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
    ''' Recomputes totals whenever a row is left, so the labels stay current even without a cell
    ''' edit.
    ''' </summary>
    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Calc_Coltotal()
    End Sub
End Class
End Namespace
