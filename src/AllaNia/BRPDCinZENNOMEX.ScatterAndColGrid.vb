' Loads a voucher into this entry form and keeps its posting grid and totals consistent.
' Txtvou_GotFocus clears the form and records the upper voucher limit in LastVou.
' Txtvou_Validating then loads RctData and SpDt, sets Editing and the save permission, and calls
' scatter to copy header fields and rebuild KtFlex1 row by row. Calc_Total renumbers the grid and
' derives the debit, credit and net labels. A separate adjustment panel (ColGrid inside FraCol)
' keeps its own adjusted and balance labels through Calc_Coltotal, and closes through
' CheckColtotal on Escape or loss of focus; ColGrid.Tag = "Y" turns its handlers off.
Namespace allaNia
Partial Public Class BRPDCinZENNOMEX
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the header fields only when Editing is True, but always rebuilds KtFlex1 from SpDt,
    ''' so a new voucher still gets a fresh grid holding whatever SpDt contains.
    ''' </summary>
    Public Sub scatter()
        Try
            Dim Mrow As DataRow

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
                ' The validating handlers are called directly with Nothing as the event args, so
                ' that whatever they derive from the codes just loaded is refreshed.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If Trim(TxtRc.Text) <> "" Then TxtRc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If


                dtpdt.Value = RctData.Ledt
                ' A stored voucher whose date lies outside the entry window can be viewed, but
                ' saving is switched off.
                If (dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate) Then CmdSave.Enabled = False
            End If

            ' ClearFlex leaves a header row plus one blank row, so each record is written into the
            ' last row (Rows - 1) and a new blank row is then added; 3 records fill rows 1 to 3
            ' and leave row 4 blank, with Rows = 5.
            ClearFlex()

            For Each Mrow In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(Mrow!le_sn)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(Mrow!le_cod)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(Mrow!ac_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(Mrow!le_bc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(Mrow!le_rn)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(Mrow!le_dramt), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(Mrow!le_cramt), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = RnullS(Mrow!le_rem)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Rnulld(Mrow!le_cdt)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(Mrow!le_flg)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(Mrow!le_pc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(Mrow!pr_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(Mrow!ac_untyp)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = RnullS(Mrow!le_rc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(Mrow!le_acid)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(Mrow!le_prid)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = rnull(Mrow!le_brid)
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Calc_Total rewrites column 0 with the row index, so the le_sn values written above
            ' are replaced by 1, 2, 3 and so on.
            Calc_Total()
            KtFlex1.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub


    ''' <summary>
    ''' Sums the nonzero adjamt cells of ColGrid into LblAdj and sets LblBal to LblCol minus LblAdj;
    ''' for example, LblCol 1000 with adjustments of 300 and 200 gives LblAdj 500 and LblBal 500.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim Coladjamt As Double
            Dim coltotadj As Double
            Dim Rtno As Integer
            Dim Drow As DataGridViewRow
            Rtno = 0
            coltotadj = 0
            For Each Drow In ColGrid.Rows
                Rtno = Rtno + 1
                If rnull(Drow.Cells("adjamt").Value) <> 0 Then
                    Coladjamt = rnull(Drow.Cells("adjamt").Value)
                    coltotadj = coltotadj + Coladjamt
                End If
                ' Sel is always re-derived from adjamt, so a tick with no amount is cleared on the
                ' next recalculation.
                If rnull(Drow.Cells("adjamt").Value) <> 0 Then
                    Drow.Cells("Sel").Value = True
                Else
                    Drow.Cells("Sel").Value = False
                End If
            Next

            LblAdj.Text = TransformN(coltotadj, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Same summing as Calc_Coltotal, but over DgvOut with its "Select" column; it fills only
    ''' LblColTot2 and computes no balance.
    ''' </summary>
    Private Sub Calc_Coltotal2()
        Try
            Dim Coladjamt As Double
            Dim coltotadj As Double
            Dim Rtno As Integer
            Dim Drow As DataGridViewRow
            Rtno = 0
            coltotadj = 0
            For Each Drow In DgvOut.Rows
                Rtno = Rtno + 1
                If rnull(Drow.Cells("adjamt").Value) <> 0 Then
                    Coladjamt = rnull(Drow.Cells("adjamt").Value)
                    coltotadj = coltotadj + Coladjamt
                End If
                If rnull(Drow.Cells("adjamt").Value) <> 0 Then
                    Drow.Cells("Select").Value = True
                Else
                    Drow.Cells("Select").Value = False
                End If
            Next

            LblColTot2.Text = TransformN(coltotadj, 13, m_IDecpos)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' FixedRows is dropped to 0 first so the row count can go to 0 before Clear; the grid is then
    ''' rebuilt as one header row plus one blank entry row.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = 11303486
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 19
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 4000
        KtFlex1.ColWidth(3) = 1000
        KtFlex1.ColWidth(4) = 2200
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 1400
        KtFlex1.ColWidth(7) = 4500
        ' A width of 0 hides a column without removing it; columns 8, 9 and 12 to 18 still hold
        ' the flags and ids that scatter writes.
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        ' The profit-centre code and name columns are shown only when the profit-centre setting is
        ' on.
        If m_Sysc.Profitcentre = False Then
            KtFlex1.ColWidth(10) = 0
            KtFlex1.ColWidth(11) = 0

        Else
            KtFlex1.ColWidth(10) = 800
            KtFlex1.ColWidth(11) = 2000
        End If
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        KtFlex1.ColWidth(18) = 0


        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "A/C Code"
        KtFlex1.TextMatrix(0, 2) = "Description                 "
        KtFlex1.TextMatrix(0, 3) = "Branch"
        KtFlex1.TextMatrix(0, 4) = "Ref.No."
        KtFlex1.TextMatrix(0, 5) = "Dr.Amount"
        KtFlex1.TextMatrix(0, 6) = "Cr.Amount"
        KtFlex1.TextMatrix(0, 7) = "Remark"
        KtFlex1.TextMatrix(0, 8) = "Cl.Date"
        KtFlex1.TextMatrix(0, 9) = "Flg"
        KtFlex1.TextMatrix(0, 10) = "P.Centre"
        KtFlex1.TextMatrix(0, 11) = "Name"
        KtFlex1.TextMatrix(0, 12) = "untyp"
        KtFlex1.TextMatrix(0, 13) = "rc"
        KtFlex1.TextMatrix(0, 14) = "acid"
        KtFlex1.TextMatrix(0, 15) = "prid"
        KtFlex1.TextMatrix(0, 16) = "brid"
        KtFlex1.TextMatrix(0, 17) = "cheqno"
        KtFlex1.TextMatrix(0, 18) = "chedt"


        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 1
        KtFlex1.ValidChar = Valid_string
        ' Lists columns 0, 2 and 10 as two-digit indexes separated by commas.
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        Call KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        Call KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        Call KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        ' The amount columns use the same width 12 and m_IDecpos decimals as the TransformN calls,
        ' so typed and loaded amounts are formatted alike.
        Call KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        Call KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        Call KtFlex1.ColFormat(7, Flexsg.sgFormat.General, 100, 0)
        Call KtFlex1.ColFormat(8, Flexsg.sgFormat.General, 3, 0)
        ' On the empty grid this sets both totals and TxtAmt to zero.
        Call Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Walks rows 1 to Rows - 1, including the trailing blank row, and counts only rows whose
    ''' account code (column 1) is not blank, while still renumbering every row.
    ''' </summary>
    Private Sub Calc_Total()

        Try
            Dim Amt As Double
            Dim Totdra As Double
            Dim Totcra As Double
            Dim Loopcounter As Long
            Dim FlexRTo As Long
            Dim Flexrowno As Long
            Totdra = 0
            Totcra = 0
            Flexrowno = 1
            FlexRTo = KtFlex1.Rows - 1

            For Loopcounter = Flexrowno To FlexRTo
                ' Len is used as a condition, so any nonzero length counts as true.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(Loopcounter, 1)))) Then
                    Amt = rnull(KtFlex1.TextMatrix(Loopcounter, 6))
                    Totcra = Totcra + Amt
                    Amt = rnull(KtFlex1.TextMatrix(Loopcounter, 5))
                    Totdra = Totdra + Amt

                End If
                KtFlex1.TextMatrix(Loopcounter, 0) = Loopcounter
            Next
            LblTotal.Text = TransformN(Totcra, 12, m_IDecpos)
            LblDrTotal.Text = TransformN(Totdra, 12, m_IDecpos)
            ' TxtAmt gets the net of credit minus debit; credit 500 and debit 200 give 300.
            TxtAmt.Text = Trim(TransformN(Totcra - Totdra, 12, m_IDecpos, True))
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets the entry fields, takes the next voucher number from RctDataFn and empties SpDt and
    ''' the grid; Editing and the code fields are left as they are.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = True
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            TxtAmt.Text = ""
            Txtvou.Text = RctDataFn.Get_MPDCINCNC(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The number set by ClearAll becomes LastVou, the highest number that validation accepts.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            ' A preset m_Gvouno is used once and then reset to 0; the Tab keypress moves focus on
            ' so that Txtvou_Validating loads that voucher straight away.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub

    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving toward the exit or close buttons skips validation so the form can close.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            ' Numbers above LastVou are refused without a message.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If

            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' RctData and SpDt are passed in here, and RctData.VouExists is read right after to
            ' choose between a new voucher and an edit.
            RctDataFn.GetPDCINCNC(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
                CmdSave.Enabled = m_MRvRight
            Else
                ' A branch check runs only when m_BranchCode is not blank; a voucher from another
                ' branch keeps focus in Txtvou.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' Editing an existing voucher is allowed only when m_Editvoucher is nonzero.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = True
                End If
            End If

            ' This runs for new and existing vouchers alike; with Editing False only the grid is
            ' rebuilt.
            scatter()
        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' The date must pass three ranges in turn: the accounting period, the entry window, and, if
    ''' m_Backdays is nonzero, the back-days window ending at m_Date.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try

            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                ' These two range failures cancel with no message.
                e.Cancel = True

                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If

            If m_Backdays <> 0 Then


                ' The window runs from (m_Backdays - 1) days before m_Date up to m_Date; with
                ' m_Backdays 3 and m_Date on the 10th, the 8th to the 10th pass. The yyyyMMdd
                ' strings have a fixed width, so they compare in date order and ignore the time.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * (-1), m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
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
    ''' Columns 3 and 4 together may not exceed the absolute value of column 2, rounded; with column
    ''' 2 at 1000 and column 4 at 300, typing 800 into column 3 gives 1100, and the edit is
    ''' cancelled. A sum of zero always passes.
    ''' </summary>
    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If
            LblError.Text = ""
            If e.ColumnIndex = 3 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) And ((Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value))) <> 0) Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid(2, e.RowIndex).Value), m_IDecpos)) < (Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) And ((Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value))) <> 0) Then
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
            If e.KeyCode = Keys.Space Then
                ' Space on column 8 toggles the adjustment: a ticked row is set to 0, otherwise it
                ' takes the full BillAmt, and Calc_Coltotal then re-derives Sel from the new
                ' amount.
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
            If e.KeyCode = Keys.F12 Then
                ' F12 in column 3 copies the whole column 2 value into it.
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid(3, ColGrid.CurrentRow.Index).Value = ColGrid(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If


            ' Esc is set so that the LostFocus handler also treats focus leaving the grid as a
            ' close of the panel.
            If e.KeyCode = Keys.Escape Then
                Esc = True
                If CheckColtotal() = True Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    KtFlex1.Focus()
                Else
                    ColGrid.Focus()
                End If

                Exit Sub
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Both branches return True; a caught error returns the default False, which keeps focus in
    ''' ColGrid. When LblBal is negative, meaning more was adjusted than LblCol, LblAdj is written
    ''' into the debit column of the current KtFlex1 row; LblCol 500 with LblAdj 700 gives LblBal
    ''' -200, and the debit cell becomes 700.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = TransformN(Val(LblAdj.Text), 12, m_IDecpos)
                CheckColtotal = True
                Exit Function
            Else
                CheckColtotal = True
                Exit Function
            End If
        Catch
        End Try
    End Function

    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then
                Exit Sub
            End If

            ' Closes the panel when Escape was pressed or focus has moved to another control,
            ' passing the values kept in Lblslno, LblCabank.Tag and TxtNar.Tag to Fill_BillBack.
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() = True Then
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
    ''' Totals are recomputed whenever a row is left, as well as after each cell edit.
    ''' </summary>
    Private Sub ColGrid_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then
            Exit Sub
        End If
        Calc_Coltotal()
    End Sub
End Class
End Namespace
