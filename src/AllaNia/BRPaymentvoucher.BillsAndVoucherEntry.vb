' Loads, shows and checks a voucher, and lets the user match one voucher line against bills.
' Txtvou_Validating loads the voucher header into RctData and its lines into SpDt, then scatter
' copies them into the header controls and the KtFlex1 grid. Calc_Total keeps the grid's line
' total and serial numbers in step with its rows. Get_Bills builds RtcColDt for one line by
' merging its saved adjustments with its open bills, and shows it in ColGrid inside FraCol.
' Calc_Coltotal recalculates the adjusted and balance labels after each cell edit. ClearAll and
' ClearFlex reset the form and must run before rows are written, because scatter appends into the
' blank row ClearFlex leaves.
Namespace allaNia
Partial Public Class BRPaymentvoucher
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the bill grid for line Slno by merging two reads into RtcColDt. The line's serial
    ''' number, code, account id and branch id are kept on Lblslno, LblCabank and TxtNar so they
    ''' stay on the form while FraCol is shown.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim BilDt As New Data.DataTable
            Try
                Dim D As Data.DataRow
                Dim Billamt As Double
                Dim Column As Data.DataColumn
                Dim R As Data.DataRow
                Dim I As DataGridViewRow
                Esc = False
                ColGrid.Tag = ""
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                ClearColgrid()
                RtcColDt.Clear()
                ' Loads the saved adjustments for this voucher and line into Pbilldt. Pbilldt is
                ' refilled below with open bills, so these rows must be copied into RtcColDt
                ' first.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "M3", Pbilldt, DbService1)
                For Each R In Pbilldt.Rows
                    If Trim(Module1.RnullS(R("hc_bno"))) <> "OAC" Then
                        ' The bill amount is the amount plus the discount. For example, hc_amt 300
                        ' with hc_dis 20 gives Billamt 320, Adjamt 300 and Disamt 20.
                        RtcColDt.Rows.Add(Module1.RnullS(R("hc_bno")), Format(R("hc_bdt"), "dd/MM/yyyy"), Module1.rnull(R("hc_amt")) + Module1.rnull(R("hc_dis")), Module1.rnull(R("hc_amt")), Module1.rnull(R("hc_dis")), Module1.RnullS(R("hc_BC")), Module1.rnull(R("hc_acid")), Module1.rnull(R("hc_brid")))
                    End If
                Next

                ColGrid.DataSource = RtcColDt
                ' Replaces the contents of Pbilldt with the open bills for the account code and
                ' branch.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "M3", Pbilldt, DbService1)
                For Each D In Pbilldt.Rows
                    ' Amounts within 0.001 of zero are treated as settled and get no row.
                    If Math.Abs(Module1.rnull(D("AMOUNT"))) > 0.001 Then
                        Billamt = Module1.rnull(D("AMOUNT"))
                        ' TTYP 2 reverses the sign, so an AMOUNT of 500 becomes -500.
                        If Module1.rnull(D("TTYP")) = 2 Then
                            Billamt = Billamt * -1
                        End If
                        If Math.Abs(Billamt) > 0.001 Then

                            ' A row matches on both bill number and date. Both sides were
                            ' formatted as dd/MM/yyyy, so a plain string comparison is enough.
                            For Each I In ColGrid.Rows
                                If Trim(Module1.RnullS(I.Cells("Billno").Value)) = Trim(Module1.RnullS(D("billno"))) And _
                                 Trim(Module1.RnullS(I.Cells("Billdt").Value)) = Format(D("bdate"), "dd/MM/yyyy") Then
                                    ' A matched row keeps its saved adjustment and discount, and
                                    ' only its bill amount is replaced. For example, a saved row
                                    ' showing 320 with an open amount of 500 ends up showing 500,
                                    ' with Adjamt still 300.
                                    I.Cells("Billamt").Value = Billamt
                                    ' Jumps past the Add below, so a bill already in the grid is
                                    ' not added twice.
                                    GoTo Nextbillno
                                End If
                            Next
                            ' An open bill with no saved adjustment gets a row with zero
                            ' adjustment and zero discount. It takes the Acid and brid parameters
                            ' rather than values from D.
                            RtcColDt.Rows.Add(Module1.RnullS(D("billno")), Format(D("bdate"), "dd/MM/yyyy"), Billamt, 0, 0, Module1.RnullS(D("le_bc")), Acid, brid)
Nextbillno:
                        End If
                    End If

                Next

                ' The Sel flag column is added after the rows are filled and defaults to False.
                ' The grid is then rebound so it shows the new column.
                Column = New Data.DataColumn("Sel")
                Column.DataType = Type.GetType("System.Boolean")
                Column.DefaultValue = False
                RtcColDt.Columns.Add(Column)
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
                    ' Str puts a leading space before a positive number and LTrim removes it, so
                    ' with m_IDecpos 2 the format becomes "N2".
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

                    ' Sel, Adjamt and Disamt are left editable, while Acid and brid stay hidden.
                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False

                End With

                FraCol.Visible = True

                ' While FraCol is shown, Framain and Frasave are disabled, so the header and save
                ' controls cannot be used.
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()

            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub scatter()
        Try
            Dim R As Data.DataRow
            ' Header fields are copied only when an existing voucher was loaded. A new voucher
            ' keeps whatever ClearAll left.
            If Editing Then
                TxtBc.Text = RctData.Brcod
                LblBc.Text = RctData.Brnm
                TxtNar.Text = Trim(Module1.RnullS(RctData.Nar))
                TxtRem.Text = Trim(Module1.RnullS(RctData.Remark))
                TxtCode.Text = Trim(Module1.RnullS(RctData.Accod))
                LblCabank.Text = Trim(Module1.RnullS(RctData.Acnm))
                TxtChn.Text = Trim(Module1.RnullS(RctData.Lechn))
                DtpChdt.Value = RctData.Lechdt
                ' The validating handlers are called directly, with Nothing as the event args,
                ' only for their side effects on the code and branch controls.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A loaded voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' ClearFlex leaves a header and one blank row. Each SpDt row is written into the last
            ' row, and then one more row is added. For example, 3 lines end with Rows = 5, the
            ' last one blank for new entry.
            ClearFlex()
            For Each R In SpDt.Rows
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = Module1.rnull(R("le_sn"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = Module1.RnullS(R("le_cod"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = Module1.RnullS(R("ac_nm"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Module1.RnullS(R("le_bc"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = Module1.RnullS(R("le_rn"))
                    ' The amount is stored as formatted text with width 12 and m_IDecpos decimals.
                    ' Calc_Total reads it back through rnull.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Module1.TransformN(Module1.rnull(R("le_amt")), 12, Module1.m_IDecpos, True)
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = Module1.RnullS(R("le_rem"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Module1.Rnulld(R("le_cdt"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = Module1.RnullS(R("le_flg"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = Module1.RnullS(R("le_pc"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Module1.RnullS(R("pr_nm"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Module1.RnullS(R("ac_untyp"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = Module1.RnullS(R("le_rc"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Module1.rnull(R("le_acid"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = Module1.rnull(R("le_prid"))
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Module1.rnull(R("le_brid"))
                    KtFlex1.Rows = KtFlex1.Rows + 1
                Next
            ' Renumbers column 0 and recomputes LblTotal from the loaded amounts.
            Calc_Total()
            KtFlex1.Tag = ""
            Exit Sub
        Catch
            MessageBox.Show(Err.Description)
        End Try

    End Sub

    Private Sub Calc_Coltotal()
        Try
            Dim I As DataGridViewRow
            Dim Amt As Double
            Dim Sn As Integer = 0
            Dim Tot As Double = 0
            For Each I In ColGrid.Rows
                Sn = Sn + 1
                ' Any nonzero adjustment counts as true. Sel then mirrors that condition, so
                ' entering an adjustment ticks the row and clearing it to zero unticks it.
                If Module1.rnull(I.Cells("adjamt").Value) Then
                    Amt = Module1.rnull(I.Cells("adjamt").Value)
                    Tot = Tot + Amt
                End If
                If Module1.rnull(I.Cells("adjamt").Value) Then
                    I.Cells("Sel").Value = True
                Else
                    I.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = Module1.TransformN(Tot, 13, Module1.m_IDecpos, True)
            ' The balance is the collected amount minus the adjusted total. For example, with
            ' LblCol 1000 and adjustments of 300 and 200, LblAdj is 500 and LblBal is 500. Any
            ' error is swallowed, leaving the labels unchanged.
            LblBal.Text = Module1.TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, Module1.m_IDecpos, True)
            Exit Sub
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Resets KtFlex1 to a header row plus one blank data row with 18 columns, and sets column
    ''' widths, captions, alignment and input formats.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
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
        ' Columns set to width 0 are hidden but still hold the date, flag, codes and ids that
        ' scatter writes for each line.
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        ' The profit-centre code and name columns are shown only when profit-centre accounting is
        ' on.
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
        ' SkipCol lists columns 0, 2 and 10: the serial number, description and name columns,
        ' which this code fills rather than the user.
        KtFlex1.SkipCol = "00,02,10"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)

        ' On the emptied grid this sets LblTotal to zero and numbers the blank row 1.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    Private Sub Calc_Total()
        Try
            Dim A As Double
            Dim Sn As Integer
            Dim Tot As Double = 0
            ' Only rows with an account code in column 1 add to the total. For example, rows of
            ' 100 and 250 plus a trailing blank row give 350.
            For Sn = 1 To KtFlex1.Rows - 1
                If Len(Trim(Module1.RnullS(KtFlex1.TextMatrix(Sn, 1)))) Then
                    A = Module1.rnull(KtFlex1.TextMatrix(Sn, 5))
                    Tot = Tot + A
                End If
                ' Every row is renumbered, including the trailing blank row, so numbers stay
                ' consecutive after rows are inserted or removed.
                KtFlex1.TextMatrix(Sn, 0) = Sn
            Next
            LblTotal.Text = Module1.TransformN(Tot, 12, Module1.m_IDecpos, True)
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub

    Public Sub ClearAll()
        Try
            CmdSave.Enabled = m_MPvRight
            TxtNar.Text = ""
            TxtRem.Text = ""
            ' Get_MVou supplies the voucher number. Txtvou_GotFocus then records it as LastVou,
            ' the highest number Txtvou_Validating accepts.
            Txtvou.Text = RctDataFn.Get_MVou(DbService1)
            SpDt.Clear()
            ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the voucher box gains focus, the form is reset and LastVou is recalculated.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try
            ClearAll()
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)
            ' m_Gvouno is a one-shot request to open a given voucher. It raises LastVou to that
            ' number and is reset to 0 so it is used only once.
            If m_Gvouno > 0 Then
                LastVou = m_Gvouno
                m_Gvouno = 0
                Txtvou.Text = LastVou
                ' Tabbing out of Txtvou fires Txtvou_Validating, which loads the requested
                ' voucher.
                SendKeys.Send("{TAB}")
            End If
        Catch
        End Try
    End Sub

    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtvou.Validating
        Try
            ' Validation is skipped when focus is moving to an exit control, so the form can still
            ' be closed with a bad number.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' Numbers above LastVou are refused. A number equal to LastVou that is not found opens
            ' as a new voucher.
            If Val(Txtvou.Text) > LastVou Then
                e.Cancel = True
                Exit Sub
            End If
            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = "1"
            End If
            RctDataFn.GetMPayVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            ' A missing voucher leaves Editing False, so scatter skips the header and shows an
            ' empty grid.
            If Not RctData.VouExists Then
                Editing = False
            Else
                If Not Len(Trim(m_BranchCode)) = 0 Then
                    If Trim(RctData.Brcod) <> Trim(m_BranchCode) Then
                        MsgBox("This entry doesnot belongs to this branch")
                        e.Cancel = True
                        Exit Sub

                    End If
                End If
                Editing = True
                ' With m_Editvoucher 0, existing vouchers open read-only. Otherwise saving follows
                ' m_MPvRight.
                If m_Editvoucher = 0 Then
                    CmdSave.Enabled = False

                Else
                    CmdSave.Enabled = m_MPvRight

                End If
            End If
            scatter()

        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' The date must fall within the accounting year, within the entry window and, when m_Backdays
    ''' is set, within the allowed back-dating span. Any error is swallowed and the value is
    ''' accepted.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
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
                ' The allowed span counts m_Date itself. With m_Backdays 3 and m_Date on the 10th,
                ' dates from the 8th to the 10th pass. The yyyyMMdd strings compare in date order.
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
    ''' Totals are recalculated after each edit, which also updates the Sel ticks.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit
        Calc_Coltotal()
    End Sub
End Class
End Namespace
