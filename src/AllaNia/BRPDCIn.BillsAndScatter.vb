' Loads, shows and totals a voucher on this form and runs a pop-up grid for matching its amounts
' against bills. Txtvou_Validating fetches the voucher into RctData and SpDt through RctDataFn,
' decides whether it is new or being edited, and calls scatter. scatter copies the header fields
' into the controls and the entry rows into KtFlex1, and Calc_Total then sums them. Get_Bills
' builds RtcColDt for one entry row from saved adjustments plus outstanding bills, shows it in
' ColGrid, and locks the main panels while it is open. Calc_Coltotal recomputes the adjusted and
' balance labels after each grid edit.
Imports allaNia.Module1

Namespace allaNia
Partial Public Class BRPDCIn
    Inherits System.Windows.Forms.Form

    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents FraCol As System.Windows.Forms.GroupBox
    Friend WithEvents Lblslno As System.Windows.Forms.Label
    Friend WithEvents LblAdj As System.Windows.Forms.Label
    Friend WithEvents LblBal As System.Windows.Forms.Label
    Friend WithEvents LblCol As System.Windows.Forms.Label
    Friend WithEvents Frasave As System.Windows.Forms.Panel

    Dim Esc As Boolean
    ''' <summary>
    ''' Output table that RctDataFn fills; Get_Bills reads it once after each of its two retrieval
    ''' calls.
    ''' </summary>
    Dim Pbilldt As DataTable
    ''' <summary>
    ''' Highest voucher number Txtvou_Validating accepts; Txtvou_GotFocus sets it from the number
    ''' ClearAll proposes, or from m_Gvouno when that is set.
    ''' </summary>
    Dim LastVou As Double
    ''' <summary>
    ''' Opens the bill adjustment panel for entry row Slno, merging previously saved adjustments
    ''' with the account's outstanding bills into one row per bill number and date. The inner Catch
    ''' reports errors; the outer one silently ends the call.
    ''' </summary>
    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, _
                         ByVal brid As Double)
        Dim Pbilldt_Old As DataTable
        Try
            Pbilldt_Old = New DataTable
            Try
                Esc = False
                ColGrid.Tag = ""

                ' The row number, code, account id and branch id are kept on label and textbox
                ' properties, so code running after this sub can read which entry row the panel
                ' belongs to.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                TxtNar.Tag = brid
                Call ClearColgrid()
                RtcColDt.Clear()
                ' Saved adjustments for this voucher and row come first. Rows whose bill number is
                ' "OAC" are left out, and hc_amt is put into two of the positional amount slots.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "PX", Pbilldt, DbService1)
                For Each dr As DataRow In Pbilldt.Rows
                    If Trim(RnullS(dr("hc_bno"))) <> "OAC" Then
                        RtcColDt.Rows.Add(RnullS(dr("hc_bno")), Format(dr("hc_bdt"), "dd/MM/yyyy"), rnull(dr("hc_amt")), rnull(dr("hc_amt")), _
                                          rnull(dr("hc_dis")), RnullS(dr("hc_BC")), rnull(dr("hc_acid")), _
                                          rnull(dr("hc_brid")))
                    End If
                Next
                ColGrid.DataSource = RtcColDt
                'bills
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "PX", Pbilldt, DbService1)
                Dim amt As Double
                For Each dr As DataRow In Pbilldt.Rows
                    ' Magnitudes of 0.001 or less count as zero and are skipped. A TTYP of 2 turns
                    ' the amount negative, so an AMOUNT of 500 becomes -500.
                    If Math.Abs(rnull(dr("AMOUNT"))) > 0.001 Then
                        amt = rnull(dr("AMOUNT"))
                        If rnull(dr("TTYP")) = 2 Then
                            amt = amt * -1
                        End If
                        If Math.Abs(amt) > 0.001 Then
                            ' A bill matches a grid row when the trimmed bill numbers are equal
                            ' and the date strings match in dd/MM/yyyy. The match adds to Billamt,
                            ' so a saved row of 300 with 200 still outstanding shows 500.
                            For Each gridr As DataGridViewRow In ColGrid.Rows
                                'billno,Date match data if found update on race
                                If Trim(RnullS(gridr.Cells("Billno").Value)) = Trim(RnullS(dr("billno"))) And Trim(RnullS(gridr.Cells("Billdt").Value)) = Format(dr("bdate"), "dd/MM/yyyy") Then
                                    gridr.Cells("Billamt").Value = rnull(gridr.Cells("Billamt").Value) + amt
                                    ' Jumping to l1 skips the add below, so a matched bill never
                                    ' gets a second row.
                                    GoTo l1
                                End If
                            Next
                            'if reach this part,no data found so add new row
                            RtcColDt.Rows.Add(RnullS(dr("billno")), Format(dr("bdate"), "dd/MM/yyyy"), amt, 0, 0, RnullS(dr("le_bc")), _
                                              Acid, brid)
                        End If
                    End If
l1:
                Next

                ' Sel is added after the rows are filled and defaults to False. Calc_Coltotal
                ' later overwrites it from each row's Adjamt.
                Dim newcol As New DataColumn("Sel")
                newcol.DataType = System.Type.GetType("System.Boolean")
                newcol.DefaultValue = False
                RtcColDt.Columns.Add(newcol)
                ' The grid is bound again so the new Sel column appears before the column settings
                ' below refer to it.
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
                    ' The display format follows the company decimal setting; with m_IDecpos = 2,
                    ' Str gives " 2", LTrim gives "2", and the format is "N2".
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
                ' The grid panel stays in front while the main and save panels are disabled.
                ' Nothing in this sub enables them again, so closing the panel has to do it.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Call Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form from RctData and SpDt after a voucher is loaded. Header fields are set only
    ''' when Editing, but the entry rows are always rebuilt.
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
                DtpChdt.Value = RctData.Lechdt
                ' The validating handlers are called directly with no event args so that their
                ' lookups run for the loaded code and branch.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry window can be viewed but not saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            ' ClearFlex leaves a header and one blank row. Each record is written into the last
            ' row, and a new blank row is then appended, so 3 records fill rows 1–3 and leave row
            ' 4 empty for entry.
            Call ClearFlex()
            For Each dr As DataRow In SpDt.Rows
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(dr("le_sn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(dr("le_cod"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(dr("ac_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = RnullS(dr("le_bc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(dr("le_rn"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(dr("le_amt")), 12, m_IDecpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = RnullS(dr("le_rem"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = Rnulld(dr("le_cdt"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = RnullS(dr("le_flg"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = RnullS(dr("le_pc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(dr("pr_nm"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = RnullS(dr("ac_untyp"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = RnullS(dr("le_rc"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = rnull(dr("le_acid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = rnull(dr("le_prid"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(dr("le_brid"))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Call Calc_Total()
            ' A flag of "P" blocks saving even when the user has edit rights.
            If RctData.Leflg = "P" Then
                MsgBox("Pdc in this voucher is realised. You Cannot Edit the voucher")
                CmdSave.Enabled = False
            End If
            KtFlex1.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Adds up every nonzero Adjamt and ticks Sel exactly on rows with an adjustment, so manual Sel
    ''' ticks do not survive a recalculation. Errors are swallowed.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try
            Dim n As Integer
            Dim g_amt As Double
            Dim amt As Double
            n = 0
            g_amt = 0
            For Each gridr As DataGridViewRow In ColGrid.Rows
                n = n + 1
                If rnull(gridr.Cells("adjamt").Value) <> 0 Then
                    amt = rnull(gridr.Cells("adjamt").Value)
                    g_amt = g_amt + amt
                End If
                If rnull(gridr.Cells("adjamt").Value) <> 0 Then
                    gridr.Cells("Sel").Value = True
                Else
                    gridr.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(g_amt, 13, m_IDecpos, True, "")
            ' The balance is the collected amount minus the adjusted amount as read back from the
            ' label text: with LblCol at 1000 and adjustments of 300 and 200, LblAdj shows 500 and
            ' LblBal shows 500.
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos, True, "")
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Resets KtFlex1 to 18 columns, a header and one blank row. Width 0 hides the id and flag
    ''' columns; the profit-centre columns 9 and 10 show only when m_Sysc.Profitcentre is set.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        ' FixedRows drops to 0 before Rows goes to 0 and goes back to 1 only after Rows is 2, so
        ' the fixed row count never exceeds the row count.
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
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 3, 0)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100, 0)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3, 0)
        ' Running Calc_Total on the empty grid resets LblTotal to zero.
        Call Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' Sums column 5 over rows that have an account code in column 1, and renumbers column 0 on
    ''' every row, including the trailing blank one. Codes in rows 1 and 2 with amounts 100 and
    ''' 250.5 give 350.5.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim n As Long
            Dim g_amt As Double
            Dim amt As Double
            g_amt = 0
            For n = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(n, 1)))) <> 0 Then
                    amt = rnull(KtFlex1.TextMatrix(n, 5))
                    g_amt = g_amt + amt
                End If
                KtFlex1.TextMatrix(n, 0) = n
            Next
            LblTotal.Text = TransformN(g_amt, 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Empties the entry fields and rows and proposes the next voucher number of type "PX".
    ''' </summary>
    Public Sub ClearAll()
        Try
            TxtNar.Text = ""
            TxtRem.Text = ""
            Txtvou.Text = RctDataFn.Get_PDCVou("PX", DbService1)
            SpDt.Clear()
            Call ClearFlex()
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each time the voucher box gets focus, the form resets and LastVou is recomputed.
    ''' </summary>
    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            ClearAll()

            If Val(Txtvou.Text) = 0 Then
                Txtvou.Text = 1
            End If
            LastVou = Val(Txtvou.Text)
            ' A pending m_Gvouno is used once and then zeroed. The TAB moves focus on, which runs
            ' Txtvou_Validating and loads that voucher.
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
    ''' Rejects a blank number or one above LastVou; with LastVou 15, 16 is refused and 12 is
    ''' loaded. Validation is skipped when focus is going to either close button.
    ''' </summary>
    Private Sub Txtvou_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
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
            RctDataFn.GetMPDCINVou(Val(Txtvou.Text), RctData, SpDt, DbService1)
            ' A number with no stored voucher starts a new entry. An existing one is refused when
            ' it belongs to a branch other than the logged-in branch, and it can be saved only
            ' when m_Editvoucher is nonzero and the user has m_MRvRight.
            If RctData.VouExists = False Then
                Editing = False
                CmdSave.Enabled = m_MRvRight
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
                    CmdSave.Enabled = m_MRvRight
                End If
            End If
            Call scatter()
        Catch
            MessageBox.Show(Err.Description)
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' The date must be inside the accounting year and the entry window, and also, when m_Backdays
    ''' is nonzero, within the last m_Backdays days up to m_Date. Only the last of these checks
    ''' shows a message.
    ''' </summary>
    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True
                Exit Sub
            End If
            If m_Backdays = 0 Then Exit Sub
            ' The yyyyMMdd strings sort in date order, so a string comparison works here. With
            ' m_Backdays 3 and m_Date on the 10th, dates from the 8th to the 10th pass.
            If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") _
            Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                MsgBox("Date out of range")
                e.Cancel = True
                Exit Sub
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Each grid edit recomputes the adjusted total, the balance and the Sel ticks.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Call Calc_Coltotal()
    End Sub
End Class
End Namespace
