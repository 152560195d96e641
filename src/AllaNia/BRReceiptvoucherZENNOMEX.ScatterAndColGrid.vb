' Loads a receipt voucher into the form, keeps its ledger grid and its two bill-adjustment grids
' in step, and totals them. Txtvou_Validating fetches the voucher into RctData and SpDt, then
' scatter copies the header into text boxes and the SpDt rows into KtFlex1. ClearFlex rebuilds
' KtFlex1 empty and Calc_Total sums it. While the ColGrid panel is open, edits to adjustment
' amounts go through Calc_Coltotal. Leaving ColGrid or pressing Escape closes the panel and
' re-enables the main frames. The shared flag ColGrid.Tag = "Y" makes the ColGrid handlers skip
' their work.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Namespace allaNia
Partial Public Class BRReceiptvoucherZENNOMEX
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region
    ''' <summary>
    ''' Header fields are filled only when Editing is True, but the grid is always rebuilt from
    ''' SpDt, so a new voucher shows whatever SpDt holds (ClearAll empties it).
    ''' </summary>
    Sub scatter()
        Try
            Dim DtRw As DataRow
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                TxtAmt.Text = TransformN(RctData.LeAmt, 12, m_IDecpos)
                TxtRc.Text = RctData.Rc
                DtpChdt.Value = RctData.Lechdt
                ' These Validating handlers are called directly with Nothing as the event args, so
                ' they run without a CancelEventArgs to cancel. TxtRc's handler runs only when a
                ' code was loaded.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then TxtRc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' An existing voucher dated outside the entry period can still be viewed, but it
                ' cannot be saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' ClearFlex leaves header row 0 plus one blank row. Each record is written into the
            ' last row, and then a row is added. Example: three records fill rows 1 to 3, leaving
            ' Rows = 5 with row 4 blank for entry.
            ClearFlex()
            For Each DtRw In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(DtRw.Item("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(DtRw.Item("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(DtRw.Item("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(DtRw.Item("le_bc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(DtRw.Item("le_rn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(DtRw.Item("le_dramt")), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(DtRw.Item("le_cramt")), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = RnullS(DtRw.Item("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Rnulld(DtRw.Item("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(DtRw.Item("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(DtRw.Item("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(DtRw.Item("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(DtRw.Item("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = RnullS(DtRw.Item("le_rc"))
                ' Columns 12 to 16 hold ids and codes in zero-width columns, which ClearFlex sizes
                ' to 0. Columns 17 and 18 are not filled here.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(DtRw.Item("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(DtRw.Item("le_prid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = rnull(DtRw.Item("le_brid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' This recomputes the Cr/Dr totals and TxtAmt, and renumbers column 0.
            Calc_Total()
            KtFlex1.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Sums the non-zero adjamt cells in ColGrid and ticks Sel exactly on those rows. The balance
    ''' is taken from the label texts. Example: LblCol 5000 with adjustments 3000 and 1500 gives
    ''' LblAdj 4500 and LblBal 500. Any error is swallowed, leaving the labels unchanged.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim Debit As Double
            Dim Rcount As Integer
            Dim AdjAmt As Double
            Dim cell As DataGridViewRow
            Rcount = 0
            AdjAmt = 0
            For Each cell In ColGrid.Rows
                Rcount = Rcount + 1
                If rnull(cell.Cells("adjamt").Value) <> 0 Then
                    Debit = rnull(cell.Cells("adjamt").Value)
                    AdjAmt = AdjAmt + Debit
                End If
                If rnull(cell.Cells("adjamt").Value) <> 0 Then
                    cell.Cells("Sel").Value = True
                Else
                    cell.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(AdjAmt, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' This is the same summation as Calc_Coltotal, but over DgvOut and its "Select" column. It
    ''' writes only LblColTot2 and computes no balance.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim Debit As Double
            Dim Rcount As Integer
            Dim AdjAmt As Double
            Dim cell As DataGridViewRow
            Rcount = 0
            AdjAmt = 0
            For Each cell In DgvOut.Rows
                Rcount = Rcount + 1
                If rnull(cell.Cells("adjamt").Value) <> 0 Then
                    Debit = rnull(cell.Cells("adjamt").Value)
                    AdjAmt = AdjAmt + Debit
                End If
                If rnull(cell.Cells("adjamt").Value) <> 0 Then
                    cell.Cells("Select").Value = True
                Else
                    cell.Cells("Select").Value = False
                End If
            Next
            LblColTot2.Text = TransformN(AdjAmt, 13, m_IDecpos)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets KtFlex1 to a header row plus one empty data row with 19 columns. Columns 8, 9 and 12
    ''' to 18 are given zero width. Columns 10 and 11 show only when profit centres are on.
    ''' </summary>
    Private Sub ClearFlex()
        With KtFlex1
            .CellFontSize = 10
            .FixedRows = 0
            .BackColorFixed = &HAC7A3E
            .Rows = 0
            .Clear()
            .Rows = 2
            .FixedRows = 1
            .Cols = 19
            .ColWidth(0) = 500
            .ColWidth(1) = 1500
            .ColWidth(2) = 4000
            .ColWidth(3) = 1000
            .ColWidth(4) = 2200
            .ColWidth(5) = 1400
            .ColWidth(6) = 1400
            .ColWidth(7) = 4500
            .ColWidth(8) = 0
            .ColWidth(9) = 0
            If m_Sysc.Profitcentre = False Then
                .ColWidth(10) = 0
                .ColWidth(11) = 0
            Else
                .ColWidth(10) = 800
                .ColWidth(11) = 2000
            End If
            .ColWidth(12) = 0
            .ColWidth(13) = 0
            .ColWidth(14) = 0
            .ColWidth(15) = 0
            .ColWidth(16) = 0
            .ColWidth(17) = 0
            .ColWidth(18) = 0
            .TextMatrix(0, 0) = "Sn"
            .TextMatrix(0, 1) = "A/C Code"
            .TextMatrix(0, 2) = "Description                 "
            .TextMatrix(0, 3) = "Branch"
            .TextMatrix(0, 4) = "Ref.No."
            .TextMatrix(0, 5) = "Dr.Amount"
            .TextMatrix(0, 6) = "Cr.Amount"
            .TextMatrix(0, 7) = "Remark"
            .TextMatrix(0, 8) = "Cl.Date"
            .TextMatrix(0, 9) = "Flg"
            .TextMatrix(0, 10) = "P.Centre"
            .TextMatrix(0, 11) = "Name"
            .TextMatrix(0, 12) = "untyp"
            .TextMatrix(0, 13) = "rc"
            .TextMatrix(0, 14) = "acid"
            .TextMatrix(0, 15) = "prid"
            .TextMatrix(0, 16) = "brid"
            .TextMatrix(0, 17) = "cheqno"
            .TextMatrix(0, 18) = "chedt"
            .ColAlignment(1) = 1
            .ColAlignment(2) = 1
            .ColAlignment(3) = 1
            .ColAlignment(4) = 1
            .ValidChar = Valid_string
            .SkipCol = "00,02,10"
            .Refresh()
            .ColFormat(1, Flexsg.sgFormat.General, 15, 0)
            .ColFormat(3, Flexsg.sgFormat.General, 3, 0)
            .ColFormat(4, Flexsg.sgFormat.General, 25, 0)
            .ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
            .ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
            .ColFormat(7, Flexsg.sgFormat.General, 100, 0)
            .ColFormat(8, Flexsg.sgFormat.General, 3, 0)
            ' With no data rows this sets both totals to zero and rewrites TxtAmt as a formatted
            ' zero, even right after ClearAll has blanked it.
            Call Calc_Total()
            .Row = 1
            .Tag = ""
        End With
    End Sub
    ''' <summary>
    ''' Adds up Cr (column 6) and Dr (column 5) only for rows whose account code (column 1) is
    ''' non-blank. Every row, blank or not, is renumbered in column 0. TxtAmt becomes credit minus
    ''' debit: Cr 1500 and Dr 200 give 1300.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Count As Long
            Dim j As Long
            Dim DramTot As Double
            Dim CramTot As Double
            Dim amt As Double
            Dim i As Long
            DramTot = 0
            CramTot = 0
            j = 1
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    amt = rnull(KtFlex1.TextMatrix(i, 6))
                    CramTot = CramTot + amt
                    amt = rnull(KtFlex1.TextMatrix(i, 5))
                    DramTot = DramTot + amt
                End If
                KtFlex1.TextMatrix(i, 0) = i

            Next
            LblTotal.Text = TransformN(CramTot, 12, m_IDecpos)
            LblDrTotal.Text = TransformN(DramTot, 12, m_IDecpos)
            TxtAmt.Text = Trim(TransformN(CramTot - DramTot, 12, m_IDecpos))
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Save is re-enabled from the user's right, and Txtvou is filled from
    ''' RctDataFn.Get_MVouZENNOMEX. Txtvou_GotFocus reads that value as the highest number the user
    ''' may enter.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_MRvRightZENNOMEX
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            TxtAmt.Text = ""
            Txtvou.Text = RctDataFn.Get_MVouZENNOMEX(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private Sub Txtvou_GotFocus(sender As Object, e As System.EventArgs) Handles Txtvou.GotFocus

        Try
            ' Focusing the voucher box always discards the current entry.
            Call ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A voucher number set in m_Gvouno elsewhere is used once, then reset to 0. The TAB
            ' moves focus on so that Txtvou_Validating loads that voucher.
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
    ''' Focus moving to the exit or close buttons skips validation. A blank number, or one above
    ''' LastVou, keeps focus in the box, and 0 is treated as 1.
    ''' </summary>
    Private Sub Txtvou_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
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
            ' This fills RctData and SpDt. VouExists decides whether the form edits an existing
            ' voucher or starts a new one.
            RctDataFn.GetMRctVouZENNOMEX(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If Not RctData.VouExists Then
                Editing = False
            Else
                ' When the user is tied to a branch, a voucher from another branch is refused
                ' before any field is filled.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' m_Editvoucher = 0 makes existing vouchers read-only, whatever the user's save
                ' right.
                If m_Editvoucher = 0 Then CmdSave.Enabled = False Else CmdSave.Enabled = m_MRvRightZENNOMEX
            End If
            Call scatter()

        Catch
            MessageBox.Show(Err.Description)
            ' A load failure keeps focus on the voucher number.
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' The date must lie inside both the accounting year and the entry period.
    ''' </summary>
    Private Sub dtpdt_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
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
                ' Dates compare as yyyyMMdd strings, which sort like dates and ignore the time of
                ' day. Example: m_Backdays = 3 allows from two days before m_Date up to m_Date
                ' itself. m_Backdays = 0 turns the check off.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
    Private Sub ColGrid_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Call Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Columns 3 and 4 together may not exceed column 2, compared as absolute values with column 2
    ''' rounded to m_IDecpos. Example: column 2 = 1000 and column 4 = 300, so entering 800 in column
    ''' 3 gives 1100 and is cancelled. A combined total of zero is always allowed.
    ''' </summary>
    Private Sub ColGrid_CellValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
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
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Space on column 8 toggles the row: if Sel is set, Adjamt is cleared, otherwise Adjamt takes
    ''' the full BillAmt. RefreshEdit shows the change before the totals are redone.
    ''' </summary>
    Private Sub ColGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ColGrid.KeyDown
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            If e.KeyCode = Keys.Space Then
                If ColGrid.CurrentCell.ColumnIndex = 8 Then
                    If ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Sel").Value = True Then
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = 0
                    Else
                        ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("Adjamt").Value = ColGrid.Rows(ColGrid.CurrentCell.RowIndex).Cells("BillAmt").Value
                    End If
                    ColGrid.RefreshEdit()
                    Call Calc_Coltotal()

                End If
                Exit Sub
            End If
            ' F12 in column 3 copies the column 2 amount into column 3.
            If e.KeyCode = Keys.F12 Then
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Call Calc_Coltotal()
                End If
                Exit Sub
            End If
            ' Esc is set first, so that the LostFocus triggered by the focus change also takes the
            ' closing path.
            If e.KeyCode = Keys.Escape Then
                Esc = True
                If Me.CheckColtotal Then
                    Me.Framain.Enabled = True
                    Me.Frasave.Enabled = True
                    Me.FraCol.Visible = False
                    Me.KtFlex1.Focus()
                Else
                    Me.ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When the adjusted amount exceeds the collection (negative LblBal), LblAdj is written into
    ''' the Dr column of KtFlex1's current row. Otherwise the value is left as is. Both paths return
    ''' True; an exception leaves the result False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = TransformN(Val(LblAdj.Text), 12, m_IDecpos)
                CheckColtotal = True
                Exit Function
            Else
                CheckColtotal = True
            End If

        Catch
        End Try
    End Function
    Private Sub ColGrid_LostFocus(sender As Object, e As System.EventArgs) Handles ColGrid.LostFocus
        Try

            If ColGrid.Tag = "Y" Then Exit Sub
            ' This handler acts once Escape was pressed or focus has left ColGrid. It then pushes
            ' the adjustments back through Fill_BillBack, using the row number and ids kept in
            ' Lblslno, LblCabank.Tag and TxtNar.Tag.
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then

                If CheckColtotal() Then
                    Call Fill_BillBack(Val(Lblslno.Text), Trim(Lblslno.Tag), Val(LblCabank.Tag), Val(TxtNar.Tag))
                    Me.FraCol.Visible = False
                    Me.Framain.Enabled = True
                    Me.Frasave.Enabled = True
                Else
                    Me.ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' This keeps the adjustment total and the Sel ticks current whenever the user leaves a row.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        Call Calc_Coltotal()
    End Sub
End Class
End Namespace
