' Loads, shows and checks vouchers on this form. Entering the voucher number box clears the form
' and proposes the next number. Validating that number loads the header into RctData and the lines
' into SpDt, which scatter copies into the KtFlex1 line grid. That grid keeps a header row and one
' trailing blank entry row; Calc_Total renumbers the rows and sums column 5 into LblTotal.
' Get_Bills opens a bill adjustment panel for one line, merging stored adjustments and outstanding
' bills into RtcColDt behind ColGrid, and Calc_Coltotal keeps the adjusted and balance labels and
' the Sel ticks in step after each cell edit.
Imports System.ComponentModel
Namespace allaNia
Partial Public Class BRPdcOut
    Inherits System.Windows.Forms.Form

#Region "Variable"
    ''' <summary>
    ''' Set to False whenever Get_Bills opens the bill panel.
    ''' </summary>
    Dim Esc As Boolean
    ''' <summary>
    ''' Scratch table passed to both bill queries in Get_Bills and read straight after each one.
    ''' </summary>
    Dim Pbilldt As DataTable
    ''' <summary>
    ''' Highest voucher number Txtvou_Validating accepts, set on focus to the proposed next number
    ''' or to a number handed over in m_Gvouno.
    ''' </summary>
    Dim LastVou As Double
#End Region

#Region "Column Grid"
    ''' <summary>
    ''' Opens the bill adjustment panel for one voucher line. Slno, Code and the ids are parked in
    ''' control tags. Stored adjustments for this line are listed first, with bill amount and
    ''' adjusted amount equal; outstanding bills are then merged in by bill number and date.
    ''' Example: a stored adjustment of 500 on bill 101 plus 200 still outstanding on it gives one
    ''' row with Billamt 700 and Adjamt 500.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim TempDt As New DataTable
            Dim billAmount As Double
            Dim DtCol As DataColumn
            Dim drow1, drow2 As DataRow
            Dim coldgrid As DataGridViewRow
            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ' Grid and table are emptied first so rows from a previously opened line do not
                ' carry over.
                ClearColgrid()
                RtcColDt.Clear()
                'Get the bill details with existing or old bill unadjusted and adjusted for this line voucher
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "PZ", Pbilldt, DbService1)
                For Each drow1 In Pbilldt.Rows()
                    ' Rows with bill number OAC are left out of the bill list.
                    If Trim(RnullS(drow1("hc_bno"))) = "OAC" Then Continue For
                    ' Values are positional and must follow RtcColDt's column order: bill number,
                    ' date, bill amount, adjusted amount, discount, branch, account id, branch id.
                    ' The date is stored as dd/MM/yyyy text so later rows can be matched against
                    ' it.
                    RtcColDt.Rows.Add(RnullS(drow1("hc_bno")), Format(drow1("hc_bdt"), "dd/MM/yyyy"), rnull(drow1("hc_amt")), rnull(drow1("hc_amt")), rnull(drow1("hc_dis")), RnullS(drow1("hc_BC")), rnull(drow1("hc_acid")), rnull(drow1("hc_brid")))
                Next
                ColGrid.DataSource = RtcColDt
                'Same personal.ctype and account.bc
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "PZ", Pbilldt, DbService1)
                For Each drow2 In Pbilldt.Rows()
                    ' Outstanding amounts within 0.001 of zero are ignored as rounding leftovers.
                    If Math.Abs(rnull(drow2("AMOUNT"))) > 0.001 Then
                        billAmount = rnull(drow2("AMOUNT"))
                        ' TTYP 2 flips the sign so those entries count against the others, e.g.
                        ' 300 becomes -300.
                        If rnull(drow2("TTYP")) = 2 Then billAmount = billAmount * -1
                        If Math.Abs(billAmount) > 0.001 Then
                            ' Matching goes through ColGrid rows, which are bound to RtcColDt, so
                            ' writing Billamt here updates the table row.
                            For Each coldgrid In ColGrid.Rows
                                ' A bill matches only when both the trimmed bill number and the
                                ' dd/MM/yyyy date text agree, so the same number on another date
                                ' becomes a separate row.
                                If Trim(RnullS(coldgrid.Cells("Billno").Value)) = Trim(RnullS(drow2("billno"))) And Trim(RnullS(coldgrid.Cells("Billdt").Value)) = Format(drow2("bdate"), "dd/MM/yyyy") Then
                                    coldgrid.Cells("Billamt").Value = rnull(coldgrid.Cells("Billamt").Value) + billAmount
                                    ' Jumps past the append so a matched bill is not listed twice.
                                    GoTo NextBill
                                End If
                            Next
                            ' Unmatched outstanding bills start with no adjustment or discount and
                            ' take the line's own account and branch ids.
                            RtcColDt.Rows.Add(RnullS(drow2("billno")), Format(drow2("bdate"), "dd/MM/yyyy"), billAmount, 0, 0, RnullS(drow2("le_bc")), Acid, brid)
                        End If
                    End If
NextBill:
                Next
                ' The Sel tick column is added after the data rows with False as default;
                ' Calc_Coltotal then sets it from Adjamt.
                DtCol = New DataColumn("Sel")
                DtCol.DataType = Type.GetType("System.Boolean")
                DtCol.DefaultValue = False
                RtcColDt.Columns.Add(DtCol)
                ' Rebinding after adding the column lets the grid pick up Sel.
                ColGrid.DataSource = RtcColDt
                ColGrid.EnableHeadersVisualStyles = False
                ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                With ColGrid.Columns
                    .Item("Billno").Width = 100
                    .Item("Billno").HeaderText = "Bill No."
                    .Item("Billno").DisplayIndex = 0
                    .Item("Billno").ReadOnly = True
                    .Item("Billdt").Width = 100
                    .Item("Billdt").HeaderText = "Date"
                    .Item("Billdt").DisplayIndex = 1
                    .Item("Billdt").ReadOnly = True
                    .Item("Billamt").Width = 110
                    .Item("Billamt").HeaderText = "Amount"
                    .Item("Billamt").DisplayIndex = 2
                    .Item("Billamt").ReadOnly = True
                    .Item("Billamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Billamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    ' Amount formats follow the decimal places in m_IDecpos, e.g. 2 gives N2;
                    ' LTrim removes the leading space Str puts before positive numbers.
                    .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("Adjamt").Width = 110
                    .Item("Adjamt").HeaderText = "Adj.Amount"
                    .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("Disamt").Width = 110
                    .Item("Disamt").HeaderText = "Discount"
                    .Item("Disamt").DisplayIndex = 4
                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                    .Item("bc").Width = 100
                    .Item("bc").HeaderText = "Branch"
                    .Item("bc").DisplayIndex = 5
                    .Item("bc").ReadOnly = True
                    .Item("sel").Width = 50
                    ' Ids stay in the table for each row but are not shown.
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With
                ' While the panel is open the main and save frames are disabled, keeping the user
                ' in the bill grid.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                ' Totals and ticks are computed once up front because stored adjustments already
                ' carry amounts.
                Calc_Coltotal()
                ColGrid.Focus()
            Catch ex As Exception
                ' Errors inside the panel setup are shown to the user; the outer handler ignores
                ' anything else.
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Scatter"
    ''' <summary>
    ''' Copies a loaded voucher onto the form: header fields only when Editing, grid lines from SpDt
    ''' in every case, then saving is locked if the voucher's flag is P.
    ''' </summary>
    Public Sub scatter()
        Try
            Dim ldrow As DataRow
            If (Editing) Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt

                ' Runs the same checks the user would trigger by leaving these boxes, with no
                ' event arguments to cancel.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                ' Branch controls are only made visible here, never hidden, when branch accounting
                ' is on.
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If

                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can still be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' Grid is reset before filling so lines from the previous voucher do not remain.
            ClearFlex()
            For Each ldrow In SpDt.Rows()
                ' Each line goes into the current last row and a row is then added, so the grid
                ' ends with one blank entry row.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(ldrow("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(ldrow("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(ldrow("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(ldrow("le_bc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(ldrow("le_rn"))
                ' Amount text uses width 12 with m_IDecpos decimals, matching the numeric format
                ' ClearFlex gives column 5.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(ldrow("le_amt")), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(ldrow("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(ldrow("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(ldrow("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(ldrow("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(ldrow("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(ldrow("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(ldrow("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(ldrow("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(ldrow("le_prid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(ldrow("le_brid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Renumbers rows and refreshes LblTotal from the filled lines.
            Calc_Total()

            ' Flag P marks a voucher whose cheque is realised; after the message saving is turned
            ' off.
            If RctData.Leflg = "P" Then
                MsgBox("Pdc in this voucher is realised. You Cannot Edit the voucher")
                CmdSave.Enabled = False
            End If
            KtFlex1.Tag = ""

        Catch ex As Exception
            MessageBox.Show(Err.Description)

        End Try
    End Sub
#End Region

#Region "Col Calculations"
    ''' <summary>
    ''' Sums Adjamt over every grid row into LblAdj and ticks Sel on each row whose Adjamt is
    ''' nonzero. The balance is the LblCol value minus that total, e.g. LblCol 1000 with adjustments
    ''' of 300 and 200 gives LblAdj 500 and LblBal 500.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Dim coldgrid As DataGridViewRow
        Dim adjam As Double
        Try
            Dim Slno As Integer = 0
            Dim Totamt As Double = 0
            For Each coldgrid In ColGrid.Rows()
                Slno = Slno + 1
                'Adj amount
                If rnull(coldgrid.Cells("adjamt").Value) <> 0 Then
                    adjam = (rnull(coldgrid.Cells("adjamt").Value))
                    Totamt = Totamt + adjam
                End If
                If rnull(coldgrid.Cells("adjamt").Value) <> 0 Then
                    coldgrid.Cells("Sel").Value = True
                Else
                    coldgrid.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Totamt, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Clear Grid"
    ''' <summary>
    ''' Rebuilds the line grid from nothing: rows are dropped and cleared, then one header row and
    ''' one blank entry row are laid out over 18 columns. A width of 0 hides a column, so only Sn,
    ''' code, description, branch, amount and remark show, plus profit centre and name when profit
    ''' centres are on.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        KtFlex1.Rows = 0
        KtFlex1.Clear()

        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 18

        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 4000
        KtFlex1.ColWidth(3) = 1000
        KtFlex1.ColWidth(4) = 0
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 5500
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        If m_Sysc.Profitcentre = False Then
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(10) = 0
        Else
            KtFlex1.ColWidth(9) = 800
            KtFlex1.ColWidth(10) = 2000
        End If
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0

        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "A/C Code"
        KtFlex1.TextMatrix(0, 2) = "Description                 "
        KtFlex1.TextMatrix(0, 3) = "Branch"
        KtFlex1.TextMatrix(0, 4) = "Ref.No."
        KtFlex1.TextMatrix(0, 5) = "Amount"
        KtFlex1.TextMatrix(0, 6) = "Remark"
        KtFlex1.TextMatrix(0, 7) = "Cl.Date"
        KtFlex1.TextMatrix(0, 8) = "Flg"
        KtFlex1.TextMatrix(0, 9) = "P.Centre"
        KtFlex1.TextMatrix(0, 10) = "Name"
        KtFlex1.TextMatrix(0, 11) = "untyp"
        KtFlex1.TextMatrix(0, 12) = "rc"
        KtFlex1.TextMatrix(0, 13) = "acid"
        KtFlex1.TextMatrix(0, 14) = "prid"
        KtFlex1.TextMatrix(0, 15) = "brid"
        KtFlex1.TextMatrix(0, 16) = "cheqno"
        KtFlex1.TextMatrix(0, 17) = "chedt"


        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ColAlignment(3) = 1
        KtFlex1.ColAlignment(4) = 1
        KtFlex1.ColAlignment(5) = 0
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        ' Per-column formats: 15 characters for code, 3 for branch, 25 for reference, 100 for
        ' remark, 3 for profit centre, and amount numeric at width 12 with m_IDecpos decimals.
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos) 'amount
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0) 'PC
        ' With only the blank row present this numbers it 1 and sets LblTotal to zero.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
#End Region

#Region "Calc Total"
    ''' <summary>
    ''' Walks every row below the header, summing column 5 only where the code in column 1 is not
    ''' blank, while renumbering column 0 on every row including the trailing blank one. Example:
    ''' coded lines of 100 and 250 plus the blank row are numbered 1, 2, 3 and total 350.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim AmountS As Double
            Dim Slno As Integer
            Dim TotalamtS As Double = 0
            For Slno = 1 To KtFlex1.Rows - 1
                If (Len(Trim(RnullS(KtFlex1.TextMatrix(Slno, 1)))) <> 0) Then
                    AmountS = rnull(KtFlex1.TextMatrix(Slno, 5))
                    TotalamtS = TotalamtS + (AmountS)
                End If
                KtFlex1.TextMatrix(Slno, 0) = Slno
            Next
            LblTotal.Text = TransformN(TotalamtS, 12, m_IDecpos)
            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "ClearAll"
    ''' <summary>
    ''' Resets the form for a new entry: save rights come back from m_MPvRight, the next voucher
    ''' number is fetched, and the line data and grid are emptied.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_MPvRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            Txtvou.Text = RctDataFn.Get_MPDCOUTVou(DbService1)
            SpDt.Clear()
            ClearFlex()

        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
#End Region

#Region "Buttons"
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
#End Region

#Region "Voucher Generator"
    ''' <summary>
    ''' Each time the voucher box gains focus the form is cleared and the next free number proposed;
    ''' that number becomes LastVou, the upper limit for validation.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            ' Val gives 0 for empty or non-numeric text, so the proposal falls back to 1.
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)
            ' A number left in m_Gvouno is used once and cleared, and the Tab moves focus on so
            ' validation loads that voucher at once.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Accepts only numbers up to LastVou, so the user can open an existing voucher or the proposed
    ''' new one but not jump ahead. A found voucher must belong to the current branch when one is
    ''' set, and saving stays off when m_Editvoucher is 0; a number with no voucher starts a new
    ''' entry.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving for an exit control skips all checks so the form can close.
            If ActiveControl Is Me.CmdExit Then Exit Sub
            If ActiveControl Is Me.BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' Example: with LastVou 45, typing 46 keeps focus in the box.
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            RctDataFn.GetMPDCOUT(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
                CmdSave.Enabled = m_MPvRight
            Else
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MPvRight
                End If

            End If
            ' scatter runs for both new and existing vouchers, so the line grid always reflects
            ' SpDt after the load.
            scatter()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            ' Any failure while loading keeps focus in the box.
            e.Cancel = True
        End Try
    End Sub
#End Region

#Region "Date Validating"
    ''' <summary>
    ''' The date must lie within the accounting year and within the entry window, and these two
    ''' checks cancel without a message. When m_Backdays is set it must also fall in the last
    ''' m_Backdays days up to m_Date inclusive.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is Me.CmdExit Then Exit Sub
            If ActiveControl Is Me.BtnHeaderClose Then Exit Sub
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd text, which sorts the same as the dates. Example:
                ' m_Backdays 3 with m_Date on the 10th allows the 8th through the 10th.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Grid Col Grid"
    ''' <summary>
    ''' Totals and ticks are recomputed after every edit, so setting a row's Adjamt to 0 unticks it
    ''' and lowers LblAdj.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub
#End Region

End Class
End Namespace
