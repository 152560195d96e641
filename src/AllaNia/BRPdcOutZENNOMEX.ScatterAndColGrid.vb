' Runs a voucher entry screen with a header (branch, account, cheque number and date, amount,
' narration) and a ledger-line grid KtFlex1, plus a ColGrid panel for spreading an amount over
' bill rows. Focusing Txtvou clears the form and offers the next number; validating it loads the
' voucher into RctData and SpDt, sets Editing and calls scatter, which fills the header and grid
' and runs Calc_Total. In ColGrid, edits feed Calc_Coltotal, which writes LblAdj and LblBal;
' Escape or losing focus runs CheckColtotal, hides FraCol and re-enables Framain and Frasave.
' ColGrid.Tag = "Y" turns off the ColGrid handlers that check it.
Namespace allaNia
Partial Public Class BRPdcOutZENNOMEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the loaded voucher to the screen: header fields only when Editing is True, then the
    ''' grid from SpDt in every case, so a new voucher still shows whatever rows SpDt holds.
    ''' </summary>
    Sub scatter()
        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                TxtAmt.Text = TransformN(RctData.LeAmt, 12, m_IDecpos, True, "")
                TxtRc.Text = (RctData.Rc)
                DtpChdt.Value = RctData.Lechdt
                ' The Validating handlers are called directly with Nothing as the event args, so
                ' whatever they do on leaving a field also runs for the loaded values.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                ' The TxtRc handler runs only when the loaded Rc is not blank.
                If Trim(TxtRc.Text) <> "" Then TxtRc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window still loads, but it cannot be saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If

            ' ClearFlex leaves a header row and one blank row 1, so each pass fills the last row
            ' (Rows - 1) and then appends a new one; for 3 records rows 1-3 are filled, row 4
            ' stays blank and Rows ends at 5.
            ClearFlex()
            For Each dr As DataRow In SpDt.Rows
                ' Column 0 is later renumbered by Calc_Total, so le_sn does not survive here;
                ' columns 17 and 18 are not filled.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(dr.Item("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(dr.Item("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(dr.Item("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(dr.Item("le_bc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(dr.Item("le_rn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(dr.Item("le_dramt")), 12, m_IDecpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(dr.Item("le_cramt")), 12, m_IDecpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = RnullS(dr.Item("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Rnulld(dr.Item("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(dr.Item("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(dr.Item("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(dr.Item("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(dr.Item("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = RnullS(dr.Item("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(dr.Item("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(dr.Item("le_prid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = rnull(dr.Item("le_brid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Sums the loaded debit and credit columns and sets TxtAmt from them.
            Calc_Total()
            KtFlex1.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Totals the adjamt column over every ColGrid row and keeps the Sel tick in step with it.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim Amt As Double
            Dim Settamt As Double
            Dim TotSettamt As Double
            Dim TotalRecord As Integer
            TotSettamt = 0
            TotalRecord = 0
            For Each R As DataGridViewRow In ColGrid.Rows
                TotalRecord = TotalRecord + 1
                If rnull(R.Cells("adjamt").Value) <> 0 Then
                    Amt = rnull(R.Cells("adjamt").Value)
                    TotSettamt = TotSettamt + Amt
                End If
                ' Sel is rebuilt from adjamt, so a tick on a row whose adjamt is zero is cleared.
                If rnull(R.Cells("adjamt").Value) <> 0 Then
                    R.Cells("Sel").Value = True
                Else
                    R.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(TotSettamt, 13, m_IDecpos, True, "")
            ' The balance is Val(LblCol) minus Val(LblAdj); for example LblCol 500 with adjamt 200
            ' and 150 gives LblAdj 350 and LblBal 150.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds KtFlex1 empty: 19 columns, header row 0 and one blank data row. Rows and FixedRows
    ''' are set to 0 before Clear and then set up again.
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
        ' Columns 8, 9 and 12-18 have width 0, so they carry data but are hidden.
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        ' The profit-centre code and name columns (10 and 11) are shown only when profit centres
        ' are turned on.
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
        ' Lists the serial, description and profit-centre columns as two-digit indexes.
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        ' Both amount columns take m_IDecpos decimals, matching the TransformN calls used to fill
        ' them.
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(7, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.General, 3, 0)
        ' On the empty grid this sets both total labels and TxtAmt to formatted zero and numbers
        ' row 1.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Sums the ledger grid. Actot takes column 6 (credit) into LblTotal and TotalCrAmt takes
    ''' column 5 (debit) into LblDrTotal; TxtAmt is debit minus credit, so debit 1000 and credit 250
    ''' give 750.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim CrAmt As Double = 0
            Dim DrAmt As Double = 0
            Dim Amt As Double
            Dim TotalCrAmt As Double = 0
            Dim Actot As Double = 0
            Dim j As Long
            For j = 1 To KtFlex1.Rows - 1
                ' Len returns an Integer used as a Boolean, so only rows with a non-blank account
                ' code are added; the trailing blank row is skipped.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(j, 1)))) Then
                    Amt = rnull(KtFlex1.TextMatrix(j, 6))
                    Actot = Actot + Amt
                    Amt = rnull(KtFlex1.TextMatrix(j, 5))
                    TotalCrAmt = TotalCrAmt + Amt

                End If
                ' Every data row, blank ones included, is renumbered 1, 2, 3… in column 0.
                KtFlex1.TextMatrix(j, 0) = j
            Next
            LblTotal.Text = TransformN(Actot, 12, m_IDecpos, True, "")
            LblDrTotal.Text = TransformN(TotalCrAmt, 12, m_IDecpos, True, "")
            TxtAmt.Text = Trim(TransformN(TotalCrAmt - Actot, 12, m_IDecpos, True, ""))
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for a new voucher. Only these four text boxes are blanked; account, branch
    ''' and date controls keep their values until scatter overwrites them.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = True
            TxtNar.Text = ""
            TxtRem.Text = ""
            TxtChn.Text = ""
            TxtAmt.Text = ""

            ' Txtvou gets its number from RctDataFn before SpDt is emptied and the grid rebuilt.
            Txtvou.Text = RctDataFn.Get_PDCOUTVouZENNOMEX(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ' Every time the field gains focus, the form is cleared and Txtvou is reloaded with
            ' the number from Get_PDCOUTVouZENNOMEX.
            ClearAll()
            ' A zero or blank number from ClearAll becomes 1.
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            ' LastVou is the highest number Txtvou_Validating will accept.
            LastVou = Val(Txtvou.Text)
            ' A positive m_Gvouno is used once and reset to 0. The simulated Tab moves focus on,
            ' so Txtvou_Validating loads that voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch : End Try
    End Sub

    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Pressing the exit or close button skips validation so the form can be left with a
            ' bad value.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' Numbers above LastVou hold focus; with LastVou 25, typing 30 is refused.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' Fills RctData (header and VouExists) and SpDt (lines) for the requested number.
            Me.RctDataFn.GetPDCOUTVouZENNOMEX(Val(Txtvou.Text), Me.RctData, Me.SpDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
                ' For a new voucher, saving depends on m_MRvRight.
                CmdSave.Enabled = m_MRvRight
            Else
                ' When a branch is set, a voucher from another branch is refused and focus stays.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' Existing vouchers can be saved only when m_Editvoucher is not zero.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = True
                End If
            End If
            scatter()
        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Checks three date ranges in turn: the accounting year, the entry window and then the
    ''' back-days window. Only the last one shows a message.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then e.Cancel = True : Exit Sub
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then e.Cancel = True : Exit Sub
            If m_Backdays <> 0 Then
                ' With m_Backdays 3 and m_Date on the 10th, DateAdd goes back 2 days, so the 8th
                ' through the 10th pass. yyyyMMdd strings compare in date order and ignore the
                ' time.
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
        ' Totals are recalculated after each finished cell edit.
        Calc_Coltotal()
    End Sub


    Private Sub ColGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles ColGrid.CellValidating
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            LblError.Text = ""
            ' Columns 3 and 4 together may not exceed column 2 in absolute value, with column 2
            ' rounded to m_IDecpos. e.FormattedValue is the new text and the other column is its
            ' stored value; for example, with column 2 at 100 and column 4 at 30, entering 80 in
            ' column 3 (total 110) is refused and 70 passes.
            If e.ColumnIndex = 3 Then
                ' When both amounts are zero the check is skipped.
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(4, e.RowIndex).Value)) = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If Math.Abs(Math.Round(rnull(ColGrid.Item(2, e.RowIndex).Value), m_IDecpos)) < Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) And Not Math.Abs(rnull(e.FormattedValue)) + Math.Abs(rnull(ColGrid.Item(3, e.RowIndex).Value)) = 0 Then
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
                ' Space on column 8 toggles the row: a ticked row's Adjamt becomes 0, and an
                ' unticked row gets its full BillAmt. RefreshEdit shows the value, and
                ' Calc_Coltotal then sets Sel to match.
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
                ' F12 in column 3 copies column 2 into it.
                If ColGrid.CurrentCell.ColumnIndex = 3 Then
                    ColGrid.Item(3, ColGrid.CurrentRow.Index).Value = ColGrid.Item(2, ColGrid.CurrentRow.Index).Value
                    Calc_Coltotal()
                End If
                Exit Sub
            End If
            If e.KeyCode = Keys.Escape Then
                ' Esc tells ColGrid_LostFocus that the panel is being left on purpose.
                Esc = True
                If CheckColtotal() = True Then
                    Framain.Enabled = True
                    Frasave.Enabled = True
                    FraCol.Visible = False
                    KtFlex1.Focus()
                Else
                    ColGrid.Focus()
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' When LblBal is negative (more adjusted than collected), the current KtFlex1 row's debit
    ''' column gets LblAdj. For example, LblCol 500 and LblAdj 600 give a balance of -100 and a
    ''' debit of 600. Both paths return True; a caught exception ends the function and returns
    ''' False.
    ''' </summary>
    Private Function CheckColtotal() As Boolean
        Try
            If Val(LblBal.Text) < 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 5) = TransformN(Val(LblAdj.Text), 12, m_IDecpos, True, "")
                Return True
            End If
            Return True
        Catch
        End Try
    End Function

    Private Sub ColGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColGrid.LostFocus
        Try
            If ColGrid.Tag = "Y" Then Exit Sub
            ' Runs on Escape or when focus has moved to another control. If ActiveControl is
            ' Nothing, its Name is Nothing, which compares unequal to "ColGrid", so the panel also
            ' closes.
            If Esc = True Or Me.ActiveControl?.Name <> "ColGrid" Then
                If CheckColtotal() = True Then
                    ' The arguments come from Lblslno's text and Tag and from the Tag values of
                    ' LblCabank and TxtNar.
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

    Private Sub ColGrid_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ColGrid.RowValidating
        If ColGrid.Tag = "Y" Then Exit Sub
        ' Totals are recalculated as each row is left.
        Calc_Coltotal()
    End Sub

End Class
End Namespace
