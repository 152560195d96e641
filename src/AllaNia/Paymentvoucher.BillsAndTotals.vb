' Runs the entry screen for a payment voucher: it loads a voucher by number, fills the header and
' the ledger grid KtFlex1, keeps the grid totals current, and opens a bill-adjustment panel for
' one ledger line. Txtvou's GotFocus resets the form through ClearAll and records the next voucher
' number. Its Validating handler then loads the voucher into RctData and SpDt, and scatter copies
' both onto the screen. Get_Bills merges saved adjustments with open bills into RtcColDt and binds
' it to ColGrid, and Calc_Coltotal reruns after every cell edit. ClearFlex and Calc_Total serve
' both the load path and the clear path.
Imports System.ComponentModel

Namespace allaNia
Partial Public Class Paymentvoucher
    Inherits System.Windows.Forms.Form

    Private Sub Get_Bills(ByVal Slno As Integer, ByVal Code As String, ByVal Bc As String, ByVal Acid As Double, ByVal brid As Double)
        Try
            Dim dd As New DataTable
            Dim Billamt As Double
            Dim Ddr, ddr1 As DataRow
            Dim rtrw As DataGridViewRow

            Try
                Esc = False
                ColGrid.Tag = ""
                ' The panel keeps the ledger line number, account code and account id in these
                ' labels' Text and Tag properties.
                Lblslno.Text = Slno
                Lblslno.Tag = Code
                LblCabank.Tag = Acid
                ClearColgrid()
                '*****GROUPING BY BILL
                RtcColDt.Clear()
                ' First pass: saved bill adjustments for this voucher and line, under type "03",
                ' are read into Pbilldt and copied into RtcColDt.
                RctDataFn.GetHashcolgrid(Val(Txtvou.Text), Slno, "03", Pbilldt, DbService1)

                For Each Ddr In Pbilldt.Rows
                    ' Rows with bill number OAC are left out. Each kept row's bill amount is its
                    ' amount plus its discount, so an amount of 90 with a discount of 10 gives
                    ' 100.
                    If Trim(RnullS(Ddr!hc_bno)) <> "OAC" Then
                        RtcColDt.Rows.Add(RnullS(Ddr!hc_bno), Format(Ddr!hc_bdt, "dd/MM/yyyy"), rnull(Ddr!hc_amt) + rnull(Ddr!hc_dis), rnull(Ddr!hc_amt), rnull(Ddr!hc_dis), rnull(Ddr!hc_avn), RnullS(Ddr!hc_avtyp), rnull(Ddr!hc_asn), rnull(Ddr!hc_acid), rnull(Ddr!hc_brid))
                    End If
                Next
                ColGrid.DataSource = RtcColDt

                ' Second pass: Pbilldt is refilled with the bills for this account code and branch
                ' code. Rows whose amount is within 0.001 of zero are skipped.
                RctDataFn.GetPbillshow(Val(Txtvou.Text), Code, Bc, "03", Pbilldt, DbService1) '"03" For PaymentVoucher
                For Each ddr1 In Pbilldt.Rows
                    If Math.Abs(rnull(ddr1!AMOUNT)) > 0.001 Then
                        Billamt = rnull(ddr1!AMOUNT)
                        ' A TTYP of 2 flips the sign, so 250 becomes -250.
                        If rnull(ddr1!TTYP) = 2 Then
                            Billamt = Billamt * -1    'AmoutBybill*-1
                        End If
                        If Math.Abs(Billamt) > 0.001 Then
                            ' A bill matches a first-pass row when the trimmed bill number and the
                            ' dd/MM/yyyy date are equal. A match only gets its Billamt
                            ' overwritten, which keeps its saved adjustment and discount, and the
                            ' GoTo skips adding a duplicate row.
                            For Each rtrw In ColGrid.Rows
                                If Trim(RnullS(rtrw.Cells("Billno").Value)) = Trim(RnullS(ddr1!billno)) And
                              Trim(RnullS(rtrw.Cells("Billdt").Value)) = Format(ddr1!bdate, "dd/MM/yyyy") Then
                                    rtrw.Cells("Billamt").Value = Billamt
                                    GoTo NextBill

                                End If
                            Next
                            ' Unmatched bills are added with zero adjustment and zero discount.
                            ' Their account id and branch id come from the parameters, not from
                            ' the bill row.
                            RtcColDt.Rows.Add(RnullS(ddr1!billno), Format(ddr1!bdate, "dd/MM/yyyy"), Billamt, 0, 0, RnullS(ddr1!le_vn), RnullS(ddr1!vtyp), rnull(ddr1!le_sn), Acid, brid)
                        End If
                    End If
NextBill:
                Next

                Dim dc As DataColumn

                ' The Sel column is added after both passes, so every row starts as False. The
                ' grid is then bound again.
                dc = New DataColumn("Sel")
                dc.DataType = System.Type.GetType("System.Boolean")
                dc.DefaultValue = False
                RtcColDt.Columns.Add(dc)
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
                    ' The format string is "N" followed by the decimal count, so m_IDecpos 2 gives
                    ' "N2". LTrim$ removes the leading space that Str puts before positive
                    ' numbers.
                    .Item("Billamt").DefaultCellStyle.Format = "N" + LTrim$(Str(m_IDecpos))

                    ' Adjamt and Disamt are not made read-only, so this is where the user enters
                    ' amounts. Each finished edit raises CellEndEdit, which recalculates the
                    ' totals.
                    .Item("Adjamt").Width = 110
                    .Item("Adjamt").HeaderText = "Adj.Amount"
                    .Item("Adjamt").DisplayIndex = 3
                    .Item("Adjamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Adjamt").DefaultCellStyle.Format = "N" + LTrim$(Str(m_IDecpos))

                    .Item("Disamt").Width = 110
                    .Item("Disamt").HeaderText = "Discount"
                    .Item("Disamt").DisplayIndex = 4
                    .Item("Disamt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("Disamt").DefaultCellStyle.Format = "N" + LTrim$(Str(m_IDecpos))

                    .Item("Avno").Visible = False
                    .Item("Avtyp").Visible = False
                    .Item("Asn").Visible = False

                    .Item("sel").Width = 50
                    .Item("Acid").Visible = False
                    .Item("brid").Visible = False
                End With

                ' While the panel is shown, the main and save frames are disabled. Totals are
                ' calculated once here so that LblAdj and LblBal show the saved adjustments
                ' straight away.
                FraCol.Visible = True
                Framain.Enabled = False
                Frasave.Enabled = False
                Calc_Coltotal()
                ColGrid.Focus()
            Catch
                MessageBox.Show(Err.Description)
            End Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the loaded voucher onto the form. Header fields are copied only when an existing
    ''' voucher is being edited, while ledger rows are always rebuilt from SpDt.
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
                ' The Validating handlers are called directly and receive Nothing as their event
                ' arguments.
                TxtCode_Validating(Me, Nothing)
                TxtBc_Validating(Me, Nothing)
                If m_Sysc.BranchAccounting Then
                    LblBc.Visible = True
                    TxtBc.Visible = True
                End If
                dtpdt.Value = RctData.Ledt
                ' A voucher dated outside the entry period still loads, but it cannot be saved.
                If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                    CmdSave.Enabled = False
                End If
            End If
            Dim Ddr As DataRow
            ClearFlex()
            ' Each row is written into the grid's last row, and then Rows grows by one. ClearFlex
            ' leaves a header row and one blank row, so the first record lands in row 1 and a
            ' blank row always stays at the end.
            For Each Ddr In SpDt.Rows
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 0, rnull(Ddr!le_sn))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 1, RnullS(Ddr!le_cod))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 2, RnullS(Ddr!ac_nm))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 3, RnullS(Ddr!le_rn))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 4, Rnulld(Ddr!le_chdt))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 5, TransformN(rnull(Ddr!le_amt), 12, m_IDecpos))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 6, RnullS(Ddr!le_rem))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 7, Rnulld(Ddr!le_cdt))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 8, RnullS(Ddr!le_flg))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 9, RnullS(Ddr!le_pc))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 10, RnullS(Ddr!pr_nm))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 11, RnullS(Ddr!ac_untyp))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 12, RnullS(Ddr!le_rc))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 13, rnull(Ddr!le_acid))
                KtFlex1.set_TextMatrix(KtFlex1.Rows - 1, 14, rnull(Ddr!le_prid))
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Calc_Total()
            KtFlex1.Tag = ""
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Adds up every non-zero adjusted amount in ColGrid and ticks Sel on exactly those rows. The
    ''' balance is the collected amount minus the adjusted total, read back from the label text; for
    ''' example, a collection of 1000 with adjustments of 600 and 250 gives an adjusted total of 850
    ''' and a balance of 150.
    ''' </summary>
    Private Sub Calc_Coltotal()
        Try

            Dim Total As Double, Billamt As Double
            Dim cnt As Integer = 0
            Dim rtrw As DataGridViewRow

            Total = 0
            For Each rtrw In ColGrid.Rows
                Application.DoEvents()
                cnt = cnt + 1
                If rnull(rtrw.Cells("adjamt").Value) <> 0 Then
                    Billamt = rnull(rtrw.Cells("adjamt").Value)
                    Total = Total + Billamt
                End If
                If rnull(rtrw.Cells("adjamt").Value) <> 0 Then
                    rtrw.Cells("Sel").Value = True
                Else
                    rtrw.Cells("Sel").Value = False
                End If
            Next
            LblAdj.Text = TransformN(Total, 13, m_IDecpos)
            LblBal.Text = TransformN(Val(LblCol.Text) - Val(LblAdj.Text), 12, m_IDecpos)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds KtFlex1 as a header row plus one blank row with 15 columns. Columns 7, 8 and 11 to
    ''' 14 have zero width but still hold the cleared date, flag, unit type, rc, account id and
    ''' profit-centre id that scatter writes.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 10
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = 11303486
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 15
        KtFlex1.set_ColWidth(0, 500)
        KtFlex1.set_ColWidth(1, 1500)
        KtFlex1.set_ColWidth(2, 3000)
        KtFlex1.set_ColWidth(3, 2500)
        KtFlex1.set_ColWidth(4, 0)
        ' The cheque date column is shown, and the Ref.No. header becomes Cheque.No., only when
        ' the account's unit type is not "CA".
        If Acdata.AcUntyp <> "CA" Then
            KtFlex1.set_ColWidth(4, 1200)
        End If

        KtFlex1.set_ColWidth(5, 1400)
        KtFlex1.set_ColWidth(6, 3000)

        KtFlex1.set_ColWidth(7, 0)
        KtFlex1.set_ColWidth(8, 0)
        ' The profit centre code and name columns are shown only when profit-centre accounting is
        ' switched on.
        If Not m_Sysc.Profitcentre Then
            KtFlex1.set_ColWidth(9, 0)
            KtFlex1.set_ColWidth(10, 0)
        Else
            KtFlex1.set_ColWidth(9, 800)
            KtFlex1.set_ColWidth(10, 2000)
        End If
        KtFlex1.set_ColWidth(11, 0)
        KtFlex1.set_ColWidth(12, 0)
        KtFlex1.set_ColWidth(13, 0)
        KtFlex1.set_ColWidth(14, 0)

        KtFlex1.set_TextMatrix(0, 0, "Sn")
        KtFlex1.set_TextMatrix(0, 1, "A/C Code")
        KtFlex1.set_TextMatrix(0, 2, "Description                 ")
        KtFlex1.set_TextMatrix(0, 3, "Ref.No.")
        If Acdata.AcUntyp <> "CA" Then
            KtFlex1.set_TextMatrix(0, 3, "Cheque.No.")
        End If
        KtFlex1.set_TextMatrix(0, 4, "Chq.Date")
        KtFlex1.set_TextMatrix(0, 5, "Amount")
        KtFlex1.set_TextMatrix(0, 6, "Remark")
        KtFlex1.set_TextMatrix(0, 7, "Cl.Date")
        KtFlex1.set_TextMatrix(0, 8, "Flg")
        KtFlex1.set_TextMatrix(0, 9, "P.Centre")
        KtFlex1.set_TextMatrix(0, 10, "Name")
        KtFlex1.set_TextMatrix(0, 11, "untyp")
        KtFlex1.set_TextMatrix(0, 12, "rc")
        KtFlex1.set_TextMatrix(0, 13, "acid")
        KtFlex1.set_TextMatrix(0, 14, "prid")
        KtFlex1.set_ColAlignment(1, 1)
        KtFlex1.set_ColAlignment(2, 1)
        KtFlex1.set_ColAlignment(3, 1)
        KtFlex1.set_ColAlignment(4, 3)
        KtFlex1.set_ColAlignment(5, 3)
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,10"

        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 15)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.General, 25)
        KtFlex1.ColFormat(4, Flexsg.sgFormat.dd_mm_yyyy)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.General, 100)
        KtFlex1.ColFormat(9, Flexsg.sgFormat.General, 3)

        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' Numbers every grid row from 1 and totals column 5 over rows whose account code in column 1
    ''' is not blank. For example, rows of 500 and 250 plus the blank trailing row give 750.00.
    ''' </summary>
    Private Sub Calc_Total()
        Try
            Dim Total As Double
            Dim Billamt As Double
            Dim cnt As Integer

            Total = 0
            For cnt = 1 To KtFlex1.Rows - 1
                ' Len is used as a condition here, so any non-zero length counts as True.
                If Len(Trim$(RnullS(KtFlex1.get_TextMatrix(cnt, 1)))) Then
                    Billamt = rnull(KtFlex1.get_TextMatrix(cnt, 5))
                    Total = Total + Billamt
                End If
                KtFlex1.set_TextMatrix(cnt, 0, cnt)
            Next
            LblTotal.Text = TransformN(Total, 12, m_IDecpos)
            KtFlex1.Tag = ""
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Resets the narration and remark, loads the next voucher number into Txtvou, empties SpDt and
    ''' rebuilds the grid. Saving is re-enabled according to m_PvRight.
    ''' </summary>
    Sub ClearAll()
        Try
            CmdSave.Enabled = m_PvRight

            TxtNar.Text = ""
            TxtRem.Text = ""

            Txtvou.Text = RctDataFn.Get_Vou(DbService1)

            SpDt.Clear()

            ClearFlex()

        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Close()
    End Sub

    Private Sub Txtvou_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtvou.GotFocus
        Try

            ' Each time the field gets focus, the form is reset. The next voucher number becomes
            ' LastVou, the highest number that Validating accepts.
            ClearAll()
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = 1

            LastVou = Val(Txtvou.Text)
            NumUpdown.Value = LastVou
            ' A voucher number handed in through m_Gvouno is used once and then reset to 0.
            ' Sending Tab moves the focus on, which makes Validating load that voucher.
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
            ' Moving to the exit or close buttons skips validation so the form can still be
            ' closed.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(Txtvou.Text)) = 0 Then e.Cancel = True : Exit Sub
            ' A number above LastVou is refused, so only existing vouchers or the next new one can
            ' be opened.
            If Val(Txtvou.Text) > LastVou Then e.Cancel = True : Exit Sub
            If Val(Txtvou.Text) = 0 Then Txtvou.Text = "1"

            RctDataFn.GetPayVou(Val(Txtvou.Text), RctData, SpDt, DbService1)

            ' Whether the voucher exists decides Editing. An existing voucher from another branch
            ' is refused, and when m_Editvoucher is 0 it opens read-only with Save disabled.
            If Not RctData.VouExists Then
                Editing = False
            Else
                If Len(Trim(m_BranchCode)) Then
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
                    CmdSave.Enabled = m_PvRight
                End If
            End If

            ' scatter runs for new and existing vouchers alike. For a new voucher, it only
            ' rebuilds the grid from whatever GetPayVou left in SpDt.
            scatter()

        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub dtpdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpdt.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub

            'Check header date in current year
            If dtpdt.Value < m_Sysc.AcStartDate Or dtpdt.Value > m_Sysc.AcEndDate Then
                e.Cancel = True : Exit Sub
            End If


            ' After the financial-year check, the date must also fall inside the entry period.
            If dtpdt.Value < m_Sysc.AcEntryStartDate Or dtpdt.Value > m_Sysc.AcEntryEndDate Then
                e.Cancel = True : Exit Sub
            End If


            ' When m_Backdays is non-zero, the date must lie within m_Backdays days ending on
            ' m_Date. For example, a value of 3 with m_Date on the 10th allows the 8th to the
            ' 10th. The comparison uses yyyyMMdd strings, which sort in date order and ignore the
            ' time of day.
            If m_Backdays <> 0 Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or
            Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the adjusted total, the balance and the Sel ticks up to date after each edit in the
    ''' bill panel.
    ''' </summary>
    Private Sub ColGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ColGrid.CellEndEdit

        Calc_Coltotal()
    End Sub

End Class
End Namespace
