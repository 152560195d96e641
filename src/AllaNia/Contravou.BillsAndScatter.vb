' Loads a contra voucher into the header controls and the KtFlex1 entry grid, keeps its totals,
' and runs a bill-adjustment panel (ColGrid) for one entry line. Focus on Txtvou clears the form
' and proposes the next number, and Txtvou_Validating loads the voucher into RctData and SpDt,
' sets Editing, then calls scatter to fill the controls and grid. Get_Bills merges the line's
' saved adjustments with its unpaid bills in RtcColDt and shows the panel. Calc_Coltotal then
' recomputes the adjusted total and balance after each cell edit. The form-level state RtcColDt,
' SpDt, RctData, Editing and LastVou is shared across these methods.
Option Strict Off
Option Explicit On
Imports System.ComponentModel

Namespace allaNia
Partial Public Class Contravou
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the adjustment list for one entry line. The line's serial number, account code,
    ''' account id and branch id are parked on label and textbox Text/Tag so the open panel carries
    ''' that context.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim Newcoldt As New DataTable
            Dim billamt As Double
            Try
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                'get hashed col grid bills
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M1", Pbilldt, DbService1)
                For Each Mrow As DataRow In Pbilldt.Rows
                    ' Saved adjustments come first, except those with bill number "OAC". The bill
                    ' amount is rebuilt as adjusted plus discount, so hc_amt 800 with hc_dis 200
                    ' gives Billamt 1000, Adjamt 800, Disamt 200.
                    If Trim(RnullS(Mrow!hc_bno)) <> "OAC" Then
                        RtcColDt.Rows.Add(RnullS(Mrow!hc_bno), Format(Mrow!hc_bdt, "dd/MM/yyyy"), rnull(Mrow!hc_amt) + rnull(Mrow!hc_dis), rnull(Mrow!hc_amt), rnull(Mrow!hc_dis), RnullS(Mrow!hc_BC), rnull(Mrow!hc_acid), rnull(Mrow!hc_brid))
                    End If
                Next
                ' Bound here so the unpaid-bill loop below can look for saved bills among the grid
                ' rows.
                ColGrid.DataSource = RtcColDt
                'Unpaid bills

                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M1", Pbilldt, DbService1)

                For Each Mrow As DataRow In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are treated as settled and skipped. A TTYP of 2
                    ' flips the sign, so 500 becomes -500.
                    If Math.Abs(rnull(Mrow!AMOUNT)) > 0.001 Then
                        billamt = rnull(Mrow!AMOUNT)
                        If rnull(Mrow!TTYP) = 2 Then billamt *= -1
                        If Math.Abs(billamt) > 0.001 Then
                            For Each Gv As DataGridViewRow In ColGrid.Rows
                                ' A match needs the same trimmed bill number and the same date
                                ' text; both sides are formatted dd/MM/yyyy. On a match, the saved
                                ' row takes the current outstanding amount and keeps its
                                ' adjustment, and GoTo skips adding a duplicate row.
                                If Trim(RnullS(Gv.Cells("Billno").Value)) = Trim(RnullS(Mrow!billno)) And Trim(RnullS(Gv.Cells("Billdt").Value)) = Format(Mrow!bdate, "dd/MM/yyyy") Then
                                    Gv.Cells("Billamt").Value = billamt
                                    GoTo l1
                                End If
                            Next
                            ' A bill with no saved adjustment starts with zero adjusted and zero
                            ' discount. It takes its branch code from the bill and its ids from
                            ' the parameters.
                            RtcColDt.Rows.Add(RnullS(Mrow!billno), Format(Mrow!bdate, "dd/MM/yyyy"), billamt, 0, 0, RnullS(Mrow!le_bc), Acid, brid)
                        End If
                    End If
l1:
                Next
                Dim Sln As DataColumn
                ' The Boolean Sel column is added after the rows exist, so every row starts with
                ' its default False until Calc_Coltotal sets it.
                Sln = New DataColumn("Sel")
                Sln.DataType = System.Type.GetType("System.Boolean")
                Sln.DefaultValue = False
                RtcColDt.Columns.Add(Sln)

                ' Rebinding lets the grid generate a column for the new Sel field.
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
                    ' Builds a numeric format from the decimal setting, e.g. m_IDecpos 2 gives
                    ' "N2". Str puts a leading space before positive numbers, which LTrim removes.
                    .Item("Billamt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                    ' Adjamt and Disamt are the only amount columns left editable; editing them
                    ' fires ColGrid_CellEndEdit.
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
                ' Shows the panel and disables the main and save frames while adjustments are
                ' entered.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                ' Fills the adjusted total and balance labels and ticks Sel for rows that already
                ' carry an adjustment.
                Calc_Coltotal()
                ColGrid.Focus()
            Catch ex As Exception
                ' Any error while loading is reported in a message box. The outer handler swallows
                ' anything else.
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub


    Public Sub scatter()
        Try

            ' Header fields are copied only for an existing voucher. For a new one, only the grid
            ' is reset below.
            If Editing = True Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(RnullS(RctData.Nar))
                TxtRem.Text = Trim(RnullS(RctData.Remark))
                TxtCode.Text = Trim(RnullS(RctData.Accod))
                LblCabank.Text = Trim(RnullS(RctData.Acnm))
                TxtChn.Text = Trim(RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt
                ' Runs the code and branch validation handlers directly with Nothing as arguments,
                ' so their lookups run on the loaded values.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting = True Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry period can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' ClearFlex leaves a header row plus one blank row. Each SpDt row fills the last row
            ' and then adds a new blank one, so three entries take Rows from 2 to 5 with row 4
            ' left empty.
            ClearFlex()
            For Each Mrow As DataRow In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = Rnull(Mrow!le_sn)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(Mrow!le_cod)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(Mrow!ac_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(Mrow!le_bc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(Mrow!le_rn)
                ' The amount is stored as formatted text 12 wide at the configured decimals.
                ' Calc_Total reads it back from this column.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(Rnull(Mrow!le_amt), 12, m_IDecpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(Mrow!le_rem)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(Mrow!le_cdt)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(Mrow!le_flg)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(Mrow!le_pc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(Mrow!pr_nm)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(Mrow!ac_untyp)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(Mrow!le_rc)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Rnull(Mrow!le_acid)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = Rnull(Mrow!le_prid)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Rnull(Mrow!le_brid)
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            ' Recomputes LblTotal and renumbers the Sn column from the loaded rows.
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Sums Adjamt over the panel rows and ticks Sel exactly for rows with a non-zero adjustment,
    ''' so clearing an amount unticks its row.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim amount As Double
            Dim i As Integer = 0
            Dim tot As Double = 0
            For Each Gr As DataGridViewRow In ColGrid.Rows
                i += 1
                If Rnull(Gr.Cells("adjamt").Value) <> 0 Then
                    amount = Rnull(Gr.Cells("adjamt").Value)
                    tot += amount
                End If
                If Rnull(Gr.Cells("adjamt").Value) <> 0 Then
                    Gr.Cells("Sel").Value = True
                Else
                    Gr.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(tot, 13, m_IDecpos, True, "")
            ' Balance is the collected amount minus the adjusted total, both read back from label
            ' text, e.g. 1000 collected and 750 adjusted leaves 250.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the entry grid from scratch with 18 columns, one fixed header row and one blank
    ''' entry row. A column with width 0 is hidden.
    ''' </summary>
    Private Sub ClearFlex()

        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = RGB(255, 231, 206)
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 18
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 4000
        KtFlex1.ColWidth(3) = 1000
        ' The branch column is shown only when branch accounting is on, and the profit-centre code
        ' and name columns only when profit centres are on.
        If m_Sysc.BranchAccounting = False Then KtFlex1.ColWidth(3) = 0
        KtFlex1.ColWidth(4) = 2200
        KtFlex1.ColWidth(5) = 1400
        KtFlex1.ColWidth(6) = 3500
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
        KtFlex1.TextMatrix(0, 5) = "CR.Amount"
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

        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        ' Run on the empty grid, this resets LblTotal to zero and numbers the blank row.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' Totals column 5 over rows that have an account code, and numbers every row, the trailing
    ''' blank one included. Rows with amounts 100 and 250 plus a blank row give a total of 350 and
    ''' Sn values 1, 2 and 3.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim amount As Double
            Dim tot As Double = 0
            Dim I As Integer
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    amount = Rnull(KtFlex1.TextMatrix(I, 5))
                    tot += amount
                End If
                KtFlex1.TextMatrix(I, 0) = I
            Next I
            LblTotal.Text = TransformN(tot, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new voucher: the next voucher number comes from the data layer and the
    ''' save button follows the contra right.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_ContraRight
            TxtCode.Text = ""
            TxtNar.Text = ""
            TxtRem.Text = ""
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
            ' Every time focus enters the voucher box, the form is cleared and the proposed number
            ' is shown.
            ClearAll()
            If (Val(Txtvou.Text) = 0) Then
                Txtvou.Text = 1
            End If
            ' LastVou caps the numbers Txtvou_Validating accepts.
            LastVou = Val(Txtvou.Text)
            ' A voucher number waiting in m_Gvouno is used once, then reset to 0. The TAB moves
            ' focus on and triggers validation, which loads that voucher.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Leaving the box for Exit or the header close button skips validation, so the form
            ' can close.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' Numbers beyond LastVou are refused, e.g. with LastVou 120, typing 121 keeps focus in
            ' the box.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If (Val(Txtvou.Text) = 0) Then
                Txtvou.Text = "1"
            End If
            ' Fills RctData with the header and SpDt with the entry lines. VouExists tells an
            ' existing voucher from a new number.
            RctDataFn.GetContraVou(Val(Txtvou.Text), RctData, SpDt, DbService1)

            If Not RctData.VouExists Then
                Editing = False
            Else
                ' When the form is limited to a branch, a voucher from another branch is refused.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Editing = True
                ' With m_Editvoucher 0, existing vouchers open read-only.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_ContraRight
                End If
            End If

            scatter()

        Catch ex As Exception
            ' Any failure while loading keeps focus on the voucher number.
            e.Cancel = True
        End Try
    End Sub

    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' The date must lie inside the accounting year and the entry period. Unlike scatter,
            ' which only disables saving, this blocks leaving the field.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' With m_Backdays set, only the last m_Backdays days up to m_Date are allowed. For
                ' example, 3 with m_Date the 10th allows the 8th to the 10th. The yyyyMMdd strings
                ' compare in date order.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        ' Each finished cell edit recomputes the adjusted total, the balance and the Sel ticks.
        Calc_Coltotal()
    End Sub

End Class
End Namespace
