' Handles entry and editing of a journal debit voucher. The form has a header (voucher number,
' date, branch, account, narration and cheque details), a line grid in KtFlex1 and a
' bill-adjustment panel (FraCol with ColGrid). Focusing the voucher box calls ClearAll, which
' fetches the next number. Validating that box loads the voucher into RctData and SpDt through
' RctDataFn and sets Editing; scatter then copies the header into the controls and SpDt into the
' grid, and Calc_Total refreshes the total. Get_Bills builds RtcColDt from saved adjustments and
' pending bill balances and shows the panel over the disabled main and save panels.
Namespace allaNia
Partial Public Class BRanchJvDebitVoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to False each time Get_Bills opens the bill panel.
    ''' </summary>
    Dim Esc As Boolean
    ''' <summary>
    ''' True only when the typed voucher number was found; scatter copies header fields only in that
    ''' case, so a new voucher keeps whatever is on screen.
    ''' </summary>
    Dim Editing As Boolean
    ''' <summary>
    ''' Voucher header filled by RctDataFn.GetMJVDEBITVou and read by scatter and Txtvou_Validating.
    ''' </summary>
    Private RctData As New ClassPayVou                             'Class Instance
    Private RctDataFn As New ClassPayVouFn
    ''' <summary>
    ''' Line rows of the loaded voucher, written one per KtFlex1 row by scatter; ClearAll empties
    ''' it.
    ''' </summary>
    Dim SpDt As New DataTable
    ''' <summary>
    ''' Pbilldt is reused as the output table of two different fetches in Get_Bills. RtcColDt is the
    ''' source of ColGrid and is replaced by ClearColgrid.
    ''' </summary>
    Private Pbilldt As New DataTable, RtcColDt As New DataTable
    ''' <summary>
    ''' Highest voucher number Txtvou_Validating accepts; set on focus from the next free number or
    ''' from m_Gvouno.
    ''' </summary>
    Private LastVou As Double

    Friend WithEvents Txtvou As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents TxtNar As System.Windows.Forms.TextBox
    Friend WithEvents LblTotal As System.Windows.Forms.TextBox
    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCabank As System.Windows.Forms.TextBox
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtRem As System.Windows.Forms.TextBox
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents FraCol As System.Windows.Forms.GroupBox
    Friend WithEvents Lblslno As System.Windows.Forms.Label
    Friend WithEvents LblAdj As System.Windows.Forms.Label
    Friend WithEvents LblBal As System.Windows.Forms.Label
    Friend WithEvents LblCol As System.Windows.Forms.Label
    Friend WithEvents ColGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Frasave As System.Windows.Forms.Panel
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents TxtChn As System.Windows.Forms.TextBox
    Friend WithEvents DtpChdt As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Fills the bill-adjustment panel for one voucher line. Saved adjustments come first, then
    ''' pending balances are merged in by bill number and date.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim Ds As New DataTable
            Try
                Esc = False
                ColGrid.Tag = ""
                ' The line number, code, account id and branch id are kept in control Tags so
                ' later handlers can read them back.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ' ClearColgrid recreates RtcColDt with its columns, so it must run before any rows
                ' are added.
                ClearColgrid()
                RtcColDt.Clear()
                ' Loads the adjustments already saved for this voucher and line into Pbilldt.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M3", Pbilldt, DbService1)         'Cal Bill Through Hash Code colgrid (Bill Voucher)
                For Each r As DataRow In Pbilldt.Rows             'Adj Show
                    ' Rows whose bill number is "OAC" are left out of the grid.
                    If Trim(RnullS(r("hc_bno"))) <> "OAC" Then
                        ' Bill amount is adjusted plus discount, e.g. hc_amt 900 and hc_dis 100
                        ' give Billamt 1000, Adjamt 900, Disamt 100.
                        RtcColDt.Rows.Add(RnullS(r("hc_bno")),
                                          Format(r("hc_bdt"), "dd/MM/yyyy"),
                                          rnull(r("hc_amt")) + rnull(r("hc_dis")), rnull(r("hc_amt")), rnull(r("hc_dis")), RnullS(r("hc_BC")), rnull(r("hc_acid")), rnull(r("hc_brid")))
                    End If
                Next
                ColGrid.DataSource = RtcColDt
                ' Call Cal Bill Balance 
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M3", Pbilldt, DbService1)
                Dim D As Double
                For Each r As DataRow In Pbilldt.Rows       'Bill No & Pend Amt
                    ' Balances within 0.001 of zero are treated as settled and skipped.
                    If Math.Abs(rnull(r("AMOUNT"))) > 0.001 Then
                        D = rnull(r("AMOUNT"))
                        ' A TTYP of 2 flips the sign, e.g. 500 becomes -500.
                        If rnull(r("TTYP")) = 2 Then D *= -1            'opning Balance Reverse
                        If Math.Abs(D) > 0.001 Then
                            For Each rw As DataGridViewRow In ColGrid.Rows             'Bill No & Pend Amt
                                ' A row matches only when both the bill number and the dd/MM/yyyy
                                ' date text agree; the grid date was written in the same format
                                ' above.
                                If Trim(RnullS(rw.Cells("Billno").Value)) = Trim(RnullS(r("billno"))) And Trim(RnullS(rw.Cells("Billdt").Value)) = Format(r("bdate"), "dd/MM/yyyy") Then
                                    ' A matched row keeps its saved adjustment and discount, but
                                    ' its amount becomes the pending balance; GoTo skips adding a
                                    ' duplicate row.
                                    rw.Cells("Billamt").Value = D
                                    GoTo Nxt
                                End If
                            Next
                            ' An unmatched bill gets a new row with zero adjustment and discount,
                            ' carrying the account and branch ids passed in.
                            RtcColDt.Rows.Add(RnullS(r("billno")),
Format(r("bdate"), "dd/MM/yyyy"),
D, 0, 0, RnullS(r("le_bc")), Acid, brid)
Nxt:
                        End If
                    End If
                Next
                ' The Sel column is added after the rows exist; Calc_Coltotal then sets it True
                ' for every row with a non-zero adjustment.
                Dim X As DataColumn = New DataColumn("Sel")
                X.DataType = System.Type.GetType("System.Boolean")
                X.DefaultValue = False
                RtcColDt.Columns.Add(X)
                ' Rebinding makes the grid pick up the new Sel column.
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
                    ' Number format follows the decimal setting, e.g. m_IDecpos 2 gives "N2".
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
                ' The panel takes over input: the header and save panels stay disabled while it is
                ' shown.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            Catch ex As Exception
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the loaded voucher. Header fields are copied only when editing; the line grid is
    ''' always rebuilt from SpDt.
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
                ' The two validating handlers are called with Nothing for e to refresh the account
                ' and branch names and their Tag ids; their Catch blocks check e for Nothing for
                ' this reason.
                DtpChdt.Value = RctData.Lechdt
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True : TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can still be viewed, but saving is
                ' turned off.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then CmdSave.Enabled = False
            End If
            Dim D As DataRow
            ' ClearFlex leaves a header row and one blank row. Each SpDt row is written into the
            ' last row, and then a row is added. For example, three lines fill rows 1 to 3 and
            ' leave blank row 4, so Rows is 5.
            ClearFlex()
            For Each D In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(D.Item("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(D.Item("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(D.Item("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(D.Item("le_bc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(D.Item("le_rn"))
                ' Amount is formatted to width 12 with m_IDecpos decimals.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(D.Item("le_amt")), 12, m_IDecpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(D.Item("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(D.Item("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(D.Item("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(D.Item("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(D.Item("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(D.Item("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(D.Item("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(D.Item("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(D.Item("le_prid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(D.Item("le_brid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the adjustment column, ticks Sel for rows with a non-zero adjustment and clears it for
    ''' the others. It then shows the balance as collection minus adjusted, e.g. LblCol 1000 and
    ''' adjustments 600 leave 400.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim A, D As Double
            Dim F As Integer = 0
            For Each O As DataGridViewRow In ColGrid.Rows
                F += 1
                If rnull(O.Cells("adjamt").Value) <> 0 Then
                    A = rnull(O.Cells("adjamt").Value)
                    D += A
                End If
                If rnull(O.Cells("adjamt").Value) <> 0 Then
                    O.Cells("Sel").Value = True
                Else
                    O.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(D, 13, m_IDecpos, True, "")
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets KtFlex1 to a header row plus one empty row with 18 columns. Width 0 hides columns 7,
    ''' 8 and 11 to 17, which hold ids and flags filled by scatter.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        ' FixedRows is dropped to 0 before Rows is set to 0 and the grid cleared, then restored to
        ' 1 once two rows exist.
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = 11303486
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
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        ' The profit-centre code and name columns are shown only when profit centres are enabled.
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
        ' Lists the serial, description and profit-centre name columns.
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        ' Input lengths per column: code 15, branch 3, reference 25, amount numeric 12 with
        ' m_IDecpos decimals, remark 100, profit centre 3.
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    ''' <summary>
    ''' Totals column 5 over rows whose account code is not blank, so the trailing empty row adds
    ''' nothing. Every row, including the blank one, is renumbered in column 0. For example, amounts
    ''' 100 and 50 plus a blank row give a total of 150 and serials 1, 2, 3.
    ''' </summary>
    Private Sub Calc_Total()                                 'Calc Total row for flex cur & Base amt
        Try
            Dim C = 0.0
            Dim D As Double
            For i As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    D = rnull(KtFlex1.TextMatrix(i, 5))
                    C += D
                End If
                KtFlex1.TextMatrix(i, 0) = i
            Next
            LblTotal.Text = TransformN(C, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the form. The bill panel is brought to the front so it overlays the main panel when
    ''' shown, and Save follows m_MJvDrRight.
    ''' </summary>
    Private Sub BRanchJvDebitVoucher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            CmdSave.Enabled = m_MJvDrRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = "" : TxtCode.Text = "" : LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
                ' Len is used as a condition, so any non-blank branch code counts as True; the
                ' branch is then fixed and its name loaded.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True : TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1) : LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Validating the branch here fills TxtBc.Tag with the branch id before any entry is
            ' made.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid() : ClearFlex()
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Resets the header fields and lines and asks the service for the next voucher number, which
    ''' Txtvou_GotFocus uses as the upper limit.
    ''' </summary>
    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_MJvDrRight
            TxtCode.Text = ""
            TxtNar.Text = ""
            TxtRem.Text = ""
            Txtvou.Text = RctDataFn.Get_MJVDEBITVou(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every focus on the voucher box clears the form. A voucher number passed in through m_Gvouno
    ''' is used once, reset to 0, and the TAB moves on so validation loads it.
    ''' </summary>
    Private Sub Txtvou_GotFocus(sender As Object, e As EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1
            LastVou = Val(Txtvou.Text)
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno : m_Gvouno = 0 : Txtvou.Text = LastVou : SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The voucher number may not be blank or above LastVou. Exit and close buttons bypass the
    ''' check so the form can be left.
    ''' </summary>
    Private Sub Txtvou_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"
            ' Fills RctData and SpDt; VouExists decides between new entry and editing.
            RctDataFn.GetMJVDEBITVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            If RctData.VouExists = False Then
                Editing = False
            Else
                If Len(Trim(m_BranchCode)) <> 0 Then
                    ' With a fixed branch, a voucher of another branch is refused and focus stays
                    ' on the number.
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then MsgBox("This entry doesnot belongs to this branch") : e.Cancel = True : Exit Sub
                End If
                Editing = True
                ' When m_Editvoucher is 0, existing vouchers open read-only.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False
                Else
                    CmdSave.Enabled = m_MJvDrRight
                End If
            End If
            scatter()
        Catch ex As Exception
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try

    End Sub

    Private Sub dtpdt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' The date must lie inside both the accounting period and the entry window.
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then e.Cancel = True : Exit Sub
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then e.Cancel = True : Exit Sub
            If m_Backdays <> 0 Then
                ' With m_Backdays set, only the last m_Backdays days up to m_Date are allowed,
                ' e.g. 3 back days on the 10th allow the 8th to the 10th. The yyyyMMdd text sorts
                ' in date order, so string comparison works.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : e.Cancel = True : Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColGrid_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub

    ''' <summary>
    ''' Looks up the account code; an unknown or blank code keeps focus. On success the name is
    ''' shown and the account id is stored in TxtCode.Tag.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating

        Dim CshBal As Double = 0
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then : e.Cancel = True : Exit Sub : End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then : e.Cancel = True : Exit Sub : End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            KtFlex1.Refresh()
            ' When the balance option is ticked, the balance as of the voucher date and branch is
            ' fetched. It is shown as an absolute value followed by Cr if negative and Dr
            ' otherwise.
            If ChkBalanc.Checked = True Then
                CshBal = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "DB_USER_PLACEHOLDER", "DB_PASSWORD_PLACEHOLDER")
                LblCashbal.Text = Trim(TransformN(Math.Abs(CshBal), 13, m_IDecpos, True, "")) & IIf(CshBal < 0, " Cr", " Dr")
            End If

        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the branch code; a blank or unknown code keeps focus. On success the name is shown
    ''' and the branch id is stored in TxtBc.Tag.
    ''' </summary>
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating

        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then : e.Cancel = True : Exit Sub : End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then : e.Cancel = True : Exit Sub : End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Gives RtcColDt a fresh table with the bill columns, leaving any table still bound to ColGrid
    ''' untouched. Get_Bills adds the Sel column later.
    ''' </summary>
    Private Sub ClearColgrid()
        Try
            RtcColDt = New DataTable
            RtcColDt.Clear()

            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("bc", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))

        Catch : End Try
    End Sub

End Class
End Namespace
