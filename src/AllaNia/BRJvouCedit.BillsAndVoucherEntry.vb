' Loads, shows and edits credit vouchers, and opens a bill adjustment panel for a voucher line.
' Focus on Txtvou resets the form through ClearAll and records LastVou. Txtvou_Validating then
' fetches the voucher into RctData and SpDt, and scatter copies them into the header fields and
' the KtFlex1 grid. ClearFlex rebuilds the grid layout, and Calc_Total renumbers the rows and sums
' their amounts. Get_Bills merges saved adjustments with outstanding bills into RtcColDt for
' ColGrid, and Calc_Coltotal keeps the adjusted and balance labels in step as cells are edited.
Imports allaNia.DBService

Namespace allaNia
Partial Public Class BRJvouCedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Voucher line grid. Row 0 is the header, and the last row is kept blank for the next entry,
    ''' because scatter writes into Rows - 1 and then adds a row.
    ''' </summary>
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    ''' <summary>
    ''' Builds the adjustment list for one voucher line in two passes over Pbilldt. The first pass
    ''' loads saved adjustments and the second merges in outstanding bills for the account. It then
    ''' lays out ColGrid, shows the panel and computes totals.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim Dt As New DataTable
            Dim Bamt As Double

            Esc = False
            ColGrid.Tag = ""
            ' The line's serial number, code, account id and branch id are kept in control Tag
            ' properties, so later handlers on the panel know which line it belongs to.
            Lblslno.Text = Slno
            Lblslno.Tag = Code
            LblCabank.Tag = Acid
            TxtNar.Tag = brid

            ClearColgrid()
            RtcColDt.Clear()

            ' Saved adjustments for this voucher and line. The bill amount is rebuilt as amount
            ' plus discount: hc_amt 900 and hc_dis 100 give a bill of 1000, an adjustment of 900
            ' and a discount of 100. Rows numbered "OAC" are left out.
            RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
            For Each Rw As DataRow In Pbilldt.Rows
                If (Trim(RnullS(Rw("hc_bno"))) <> "OAC") Then
                    RtcColDt.Rows.Add(RnullS(Rw("hc_bno")), Format(Rw("hc_bdt"), "dd/MM/yyyy"), rnull(Rw("hc_amt")) + rnull(Rw("hc_dis")), rnull(Rw("hc_amt")), rnull(Rw("hc_dis")), RnullS(Rw("hc_BC")), rnull(Rw("hc_acid")), rnull(Rw("hc_brid")))
                End If
            Next
            ColGrid.DataSource = RtcColDt

            ' Pbilldt is refilled, this time with the bills for the code and branch, so the rows
            ' from the first pass are no longer available here.
            RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)
            For Each Rw As DataRow In Pbilldt.Rows
                ' Near-zero amounts are skipped both before and after the sign flip, so settled
                ' bills add no rows.
                If Math.Abs(rnull(Rw("AMOUNT"))) > 0.001 Then
                    Bamt = rnull(Rw("AMOUNT"))
                    ' TTYP 2 rows carry the opposite sign, so an AMOUNT of 500 becomes -500.
                    If rnull(Rw("TTYP")) = 2 Then Bamt = Bamt * -1
                    If Math.Abs(Bamt) > 0.001 Then
                        ' A bill already loaded from saved adjustments is matched on its trimmed
                        ' number and its dd/MM/yyyy date text. Only its Billamt is replaced with
                        ' the current amount, and GoTo skips the Add so no duplicate row appears.
                        For Each Cw As DataGridViewRow In ColGrid.Rows
                            If (Trim(RnullS(Cw.Cells("Billno").Value)) = Trim(RnullS(Rw("billno")))) And (Trim(RnullS(Cw.Cells("Billdt").Value)) = Format(Rw("bdate"), "dd/MM/yyyy")) Then
                                Cw.Cells("Billamt").Value = Bamt
                                GoTo ext
                            End If
                        Next
                        ' Bills with no saved adjustment start with zero adjustment and zero
                        ' discount, and take the account and branch ids passed in.
                        RtcColDt.Rows.Add(RnullS(Rw("billno")), Format(Rw("bdate"), "dd/MM/yyyy"), Bamt, 0, 0, RnullS(Rw("le_bc")), Acid, brid)
ext:

                    End If
                End If
            Next

            ' Sel is added after the rows are filled, and the table is rebound so the grid shows a
            ' checkbox column. Its default of False is overwritten by Calc_Coltotal.
            Dim dcol As New DataColumn("Sel")
            dcol.DataType = Type.GetType("System.Boolean")
            dcol.DefaultValue = False
            RtcColDt.Columns.Add(dcol)
            ColGrid.DataSource = RtcColDt

            ColGrid.EnableHeadersVisualStyles = False
            ColGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            ColGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            ' Only Adjamt, Disamt and sel stay editable. Bill number, date, amount and branch are
            ' read-only, and the id columns are hidden.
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
                ' The format string follows the decimal places setting, so m_IDecpos 2 gives "N2".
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
                .Item("Acid").Visible = False
                .Item("brid").Visible = False
            End With


            ' The panel is shown and the main and save frames are disabled, so the user must
            ' finish with the bills before going back to the voucher.
            FraCol.Visible = True
            Framain.Enabled = False
            Frasave.Enabled = False

            Calc_Coltotal()

            ColGrid.Focus()

        Catch excp As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' When Editing, copies the header fields from RctData. In every case it rebuilds the grid from
    ''' SpDt, so a new voucher gets an empty grid.
    ''' </summary>
    Friend Sub scatter()
        Try
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt
                ' The validating handlers are called directly with no event args so their lookups
                ' run against the loaded codes.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ClearFlex()
            For Each rw As DataRow In SpDt.Rows
                ' Each SpDt row is written into the blank last row, and then a new blank row is
                ' added below it.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(rw("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(rw("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(rw("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(rw("le_bc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(rw("le_rn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(rw("le_amt")), 12, m_IDecpos)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(rw("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(rw("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(rw("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(rw("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(rw("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(rw("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(rw("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(rw("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(rw("le_prid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(rw("le_brid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""

        Catch excp As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Sums every nonzero Adjamt into LblAdj, and ticks Sel exactly when the row has an adjustment,
    ''' so Sel always reflects the amounts and any manual tick is overwritten. The balance is the
    ''' collected amount minus the adjusted amount: 1000 less 750 shows 250.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim Tot, Amt As Double
            Dim cnt As Integer

            cnt = 0
            Tot = 0

            For Each rw As DataGridViewRow In ColGrid.Rows
                cnt = cnt + 1
                If rnull(rw.Cells("adjamt").Value) <> 0 Then
                    Amt = rnull(rw.Cells("adjamt").Value)
                    Tot = Tot + Amt
                End If
                If rnull(rw.Cells("adjamt").Value) <> 0 Then
                    rw.Cells("Sel").Value = True
                Else
                    rw.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Tot, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)

        Catch excp As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid to a header row plus one empty entry row and sets 18 columns.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        ' Rows is set to zero before Clear so no old lines survive when the grid grows back to two
        ' rows.
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 18
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 4000
        KtFlex1.ColWidth(3) = 1000
        KtFlex1.ColWidth(4) = 2200
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 3500
        ' A width of 0 hides a column while keeping its data. Columns 7, 8 and 11 to 17 carry ids,
        ' flags and cheque details that are not shown.
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        ' The profit centre columns are shown only when the system setting for it is on.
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
        ' Column input limits: code 15 characters, branch 3, reference 25, amount 12 digits with
        ' m_IDecpos decimals, remark 100, profit centre 3.
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)

        ' Recomputed on the empty grid so the total label drops back to zero.
        Calc_Total()


        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Adds column 5 for each row whose code is not blank, so the trailing empty row adds nothing.
    ''' Rows of 100 and 250 give 350. Every row, the blank one included, is renumbered from 1 in
    ''' column 0.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Tot As Double = 0.0
            Dim i As Integer
            Dim Amt As Double

            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    Amt = rnull(KtFlex1.TextMatrix(i, 5))
                    Tot = Tot + Amt
                End If
                KtFlex1.TextMatrix(i, 0) = i
            Next
            LblTotal.Text = TransformN(Tot, 12, m_IDecpos)
            KtFlex1.Tag = ""
        Catch excp As Exception

        End Try
    End Sub

    Public Sub ClearAll()
        Try
            ' Saving is allowed only if the user holds the right for this voucher type.
            CmdSave.Enabled = m_MJvCrRight
            TxtCode.Text = ""
            TxtNar.Text = ""
            TxtRem.Text = ""
            ' The voucher box gets the next number from the data layer. Txtvou_GotFocus takes this
            ' as the highest number that may be entered.
            Txtvou.Text = RctDataFn.Get_MJVouCREDIT(DbService1)
            ' SpDt is cleared before ClearFlex so scatter does not reload old lines.
            SpDt.Clear()
            ClearFlex()
        Catch excp As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtvou.GotFocus
        Try
            ' Each visit to the voucher box resets the whole form to a new voucher.
            ClearAll()
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            ' LastVou bounds the numbers Txtvou_Validating accepts.
            LastVou = Val(Txtvou.Text)
            ' A voucher number set elsewhere through m_Gvouno is used once and reset to 0. The Tab
            ' moves focus on, which runs validation and loads that voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch excp As Exception

        End Try
    End Sub

    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving toward the exit or close buttons skips validation so the form can close.
            If (ActiveControl Is CmdExit) Or (ActiveControl Is BtnHeaderClose) Then
                Exit Sub
            End If
            If Len(Trim(Txtvou.Text)) = 0 Then e.Cancel = True : Exit Sub
            ' Numbers above LastVou are refused, so only existing vouchers or the next new one can
            ' be opened.
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            ' When the voucher is not found, Editing is False and scatter only clears the grid for
            ' a new entry.
            RctDataFn.GetMJVCREDITVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
            Else
                ' A user tied to a branch cannot open another branch's voucher.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' When m_Editvoucher is 0, existing vouchers open as view only.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MJvCrRight
                End If
            End If
            scatter()

        Catch excp As Exception
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub

    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If (ActiveControl Is CmdExit) Or (ActiveControl Is BtnHeaderClose) Then
                Exit Sub
            End If
            ' The date must fall in the accounting year and then in the entry window. Either
            ' failure keeps focus without a message.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' With m_Backdays set, only the last m_Backdays days up to m_Date are allowed.
                ' With 3 days and m_Date on the 10th, the 8th to the 10th pass. The yyyyMMdd
                ' strings sort in date order, so string comparison works.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch excp As Exception

        End Try
    End Sub

    Private Sub ColGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        ' Totals and Sel ticks are refreshed after each cell edit.
        Calc_Coltotal()
    End Sub
End Class
End Namespace
