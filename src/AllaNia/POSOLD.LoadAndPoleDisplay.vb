' Sets up the point-of-sale form when it loads and keeps the customer-facing outputs in step with
' the bill. Those outputs are either a second on-screen Display form (when m_Wsport is "F") or a
' serial pole display written through Mscomm1. POS_Load reads settings into Sysc, derives NoPort
' and NoPoleDisp from them, clears the bill, sends a greeting, fills the favourite-button captions
' and checks for an open counter. The DgvItem handlers edit, delete and search item rows and
' recompute totals. Calc_PayTotal and Calc_PayTotalHd total the payment grids DgvPay and DgvHd
' into collected and balance labels.
Namespace allaNia
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each Bardt row into a fresh string-typed table, binds it to DgvPack and makes the
    ''' grid read-only and unsortable. Because of On Error Resume Next, a missing source column or
    ''' bad value skips only the failing statement.
    ''' </summary>
    Private Sub ScatterBarcodes()
        On Error Resume Next
        Dim rw As DataRow
        Dim wCol As DataGridViewColumn
        Dim m_DtBarcode As New DataTable
        ' The table is rebuilt on every call, so DgvPack never shows rows left over from an
        ' earlier call.
        m_DtBarcode = New DataTable
        m_DtBarcode.Clear()
        m_DtBarcode.Columns.Add(New DataColumn("Barcode", GetType(String)))
        m_DtBarcode.Columns.Add(New DataColumn("Packing", GetType(String)))
        m_DtBarcode.Columns.Add(New DataColumn("UOM", GetType(String)))
        m_DtBarcode.Columns.Add(New DataColumn("SeRate", GetType(String)))
        m_DtBarcode.Columns.Add(New DataColumn("Slno", GetType(String)))
        m_DtBarcode.Columns.Add(New DataColumn("WhRate", GetType(String)))
        For Each rw In Bardt.Rows
            ' Values are added positionally in the order the six columns were declared. The source
            ' fields rate and Whrate fill SeRate and WhRate, both formatted to m_IDecpos decimals
            ' by TransformN.
            m_DtBarcode.Rows.Add(RnullS(rw("Barcode")), RnullS(rw("Packing")), RnullS(rw("UOM")), _
                          TransformN(rnull(rw("rate")), 10, m_IDecpos, True), rnull(rw("slno")), _
                          TransformN(rnull(rw("Whrate")), 10, m_IDecpos, True))
        Next
        DgvPack.DataSource = m_DtBarcode
        DgvPack.EnableHeadersVisualStyles = False
        DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        For Each wCol In DgvPack.Columns
            wCol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DgvPack.ReadOnly = True
        ' DataGridView column lookup by name ignores case, so "slno" and "serate" find the Slno
        ' and SeRate columns declared above.
        With DgvPack.Columns
            .Item("Barcode").Width = 100
            CType(DgvPack.Columns("Barcode"), DataGridViewTextBoxColumn).MaxInputLength = 20
            .Item("slno").Visible = False
            .Item("serate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("serate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before a positive number, which LTrim removes: with
            ' m_IDecpos = 2 the format becomes "N2".
            .Item("serate").DefaultCellStyle.Format = "N" & LTrim(Str((m_IDecpos)))
            .Item("Packing").DefaultCellStyle.Format = "N0"
            .Item("Whrate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Whrate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Whrate").DefaultCellStyle.Format = "N" & LTrim(Str((m_IDecpos)))
        End With
        DgvPack.Visible = True
        DgvPack.Focus()
    End Sub
    ''' <summary>
    ''' Settings must be loaded into Sysc before NoPort and NoPoleDisp are derived, and both flags
    ''' must be set before the greeting is sent, since PoleDisplay returns early when NoPoleDisp is
    ''' True.
    ''' </summary>
    Private Sub POS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Kiti = False
        Me.WindowState = FormWindowState.Maximized
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        ' Centres PnlMain in the maximized window. PnlSub shares its left edge and sits 40 pixels
        ' lower.
        PnlMain.Top = (Me.Height - PnlMain.Height) / 2
        PnlMain.Left = (Me.Width - PnlMain.Width) / 2
        PnlSub.Left = PnlMain.Left
        PnlSub.Top = PnlMain.Top + 40
        syscFn.GET_SETTINGS(Sysc, Srv)
        NoPort = False
        NoPoleDisp = False
        ' Only the exact setting values "3" and "2" switch these flags on; any other value leaves
        ' them False.
        If Sysc.PrnTyp = "3" Then
            NoPort = True
        End If
        If Sysc.PoleTyp = "2" Then
            NoPoleDisp = True
        End If
        BtnCost.Enabled = m_Cancelrights
        BtnCopy.Enabled = m_Copyrights
        CmbCurrency.Visible = False
        Call ClearAll()
        Call ClearFlex()
        ' Builds exactly 40 characters: each part is padded with 20 spaces and cut to 20. For firm
        ' "ABC", the first half is five spaces, "ABC" and twelve spaces, and the second half is "
        ' WELCOMES YOU" padded to 20. PoleDisplay sends the two halves as separate lines.
        Call PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) + Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20), 0)
        ' With m_Counter "NO", the cash, payment grid and Sod entry controls are disabled or
        ' hidden, and the F11 button is relabelled.
        If m_Counter = "NO" Then
            CmdSrpay.Text = "F11 Rdm/Rtn"
            TxtCashPaid.Enabled = False
            DgvPay.Visible = False
            TxtSod.Visible = False
            LblSod.Visible = False
            TxtSodqty.Visible = False
            TxtSodrate.Visible = False
            LblSodamt.Visible = False

        End If

        '''''''''Show Logo''''''''''''''
        Dim img As Image
        ' From here to the end of the load, a failing statement is skipped. For example, a missing
        ' logo.png leaves PicLogo empty.
        On Error Resume Next
        PicLogo.Load(Application.StartupPath & "\logo.png")
        '''''''''Display items''''''''''''


        If m_Wsport = "F" Then
            Display.ClearFlex()
        End If

        Lblfirm.Text = m_sFirm
        LblStat.Text = "   User:" & m_LogedinUser & "   Date " & Format(m_logedinDate, "dd/MM/yyyy") & "   Shift " & Str(m_Shift)
        FavDataFn.GetFavGroup(Tempdt)
        Dim rw As DataRow
        For Each rw In Tempdt.Rows
            ' Only ft_sn values 1 to 5 map to a button, and other values are ignored. If two rows
            ' share a number, the later row's name wins.
            If rnull(rw("ft_sn")) = 1 Then
                BtnFav1.Text = RnullS(rw("ft_nm"))
            ElseIf rnull(rw("ft_sn")) = 2 Then
                BtnFav2.Text = RnullS(rw("ft_nm"))
            ElseIf rnull(rw("ft_sn")) = 3 Then
                Btnfav3.Text = RnullS(rw("ft_nm"))
            ElseIf rnull(rw("ft_sn")) = 4 Then
                Btnfav4.Text = RnullS(rw("ft_nm"))
            ElseIf rnull(rw("ft_sn")) = 5 Then
                BtnFav5.Text = RnullS(rw("ft_nm"))
            End If
        Next

        ' Calls the first favourite button's and the OK button's click handlers directly, after
        ' all five captions are set.
        Call BtnFav1_Click(Me, Nothing)
        Call BtnFavOk_Click(Me, Nothing)
        m_couid = 0
        ' When Sysc.Couclose is 1, the first open-counter row for the user supplies m_couid. If no
        ' row exists, CounterOpen is shown and m_couid stays 0.
        If Sysc.Couclose = 1 Then
            Csrdatafn.GetCounterOpen(m_LogedinUser, Vdt)
            If Vdt.Rows.Count > 0 Then
                m_couid = rnull(Vdt.Rows(0)("ct_id"))
            Else
                CounterOpen.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' In on-screen mode, copies the current bill totals to the Display form and returns without
    ''' touching the serial port. Otherwise, unless NoPoleDisp is set, writes PolText to the pole
    ''' display as two 20-character lines.
    ''' </summary>
    Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)

        On Error Resume Next
        If m_Wsport = "F" Then
            Display.LblNet.Text = Lblnet.Text
            ' The balance is net minus collected; for example, net 100 and collected 60 show 40.
            ' The offer figure is the offer amount plus the discount.
            Display.LblBalance.Text = TransformN((Val(Lblnet.Text) - Val(LblColtot.Text)), 10, m_IDecpos, True)
            Display.Lblpaid.Text = TransformN((Val(LblColtot.Text)), 10, m_IDecpos, True)
            Display.LblOffer.Text = TransformN((Val(LblOfferAmt.Text) + Val(Lbldis.Text)), 10, m_IDecpos, True)
            Display.Show()
            Return
        End If
        If NoPoleDisp = True Then
            Return
        End If
        Sysc.PoleTyp = "0"
        ' The port number is taken from m_Wsport and replaces the configured Sysc.PoleDispPort, so
        ' m_Wsport "3" gives COM3.
        Sysc.PoleDispPort = m_Wsport
        If Sysc.PoleTyp = "0" Then
            Mscomm1.PortName = "COM" & Trim(Sysc.PoleDispPort)
            Mscomm1.Open()
            Mscomm1.BaudRate = 9600
            Mscomm1.Parity = System.IO.Ports.Parity.None
            Mscomm1.DataBits = 8
            Mscomm1.ReceivedBytesThreshold = 1
            Dim k As Integer
            ' Control sequences go out first, then characters 1–20 and 21–40 of PolText. A PolText
            ' shorter than 21 characters sends an empty second half.
            Mscomm1.Write(Chr(27) & "@")
            Mscomm1.Write(Chr(12) & Chr(17))
            For k = 1 To 1
                Mscomm1.Write("")
                Mscomm1.Write(Mid(PolText, 1, 20))
                Mscomm1.Write(Mid(PolText, 21, 20))
                Application.DoEvents()
            Next k
            ' The port is closed after every call, so each call opens it again. If opening fails,
            ' the writes are skipped under On Error Resume Next.
            Mscomm1.Close()
            Return
        Else
            Mscomm1.PortName = "COM" & Trim(Sysc.PoleDispPort)
            Mscomm1.Open()

            Mscomm1.BaudRate = 9600
            Mscomm1.Parity = System.IO.Ports.Parity.None
            Mscomm1.DataBits = 8
            Mscomm1.ReceivedBytesThreshold = 1

            Dim k As Integer
            Mscomm1.Write(Chr(12) & Chr(17))
            ' Repeats the text Sysc.PoleDisplayLoop times. A value below 1 writes only the control
            ' sequence.
            For k = 1 To Sysc.PoleDisplayLoop
                Mscomm1.Write("")
                Mscomm1.Write(Mid(PolText, 1, 20))
                Mscomm1.Write(Mid(PolText, 21, 20))
                Application.DoEvents()
            Next k
            Mscomm1.Close()
        End If

    End Sub
    ''' <summary>
    ''' Only the Mscomm1 branch can run, so mdata goes straight to the serial port. No value is
    ''' assigned, so the function returns the Long default 0.
    ''' </summary>
    Function mWritePD(ByVal mdata As String, ByVal mlength As Long) As Long
        If False Then
            mWritePD = WritePD(mdata, mlength)
        Else

            Mscomm1.Write(mdata)
        End If
    End Function

    ''' <summary>
    ''' The single byte is wrapped in a one-element array so SerialPort.Write(buffer, offset, count)
    ''' sends exactly that byte.
    ''' </summary>
    Function mWritePD80(ByVal mdataArr As Byte) As Long
        Dim mdata(0) As Byte
        If False Then
            mWritePD80 = WritePD80(mdataArr, 1)
        Else

            mdata(0) = mdataArr
            Mscomm1.Write(mdata, 0, 1)
        End If
    End Function


    Function mPdState() As Long

        If False Then
            mPdState = PdState()
        Else

        End If
    End Function

    Function mOpenUSBpd() As Long

        If False Then
            mOpenUSBpd = OpenUSBpd()
        Else
            ' Opens COM1 regardless of the port settings that PoleDisplay uses.
            Mscomm1.PortName = "COM1"
            Mscomm1.Open()
        End If
    End Function

    Function mCloseUSBpd() As Long

        If False Then
            mCloseUSBpd = CloseUSBpd()
        Else

            Mscomm1.Close()
        End If
    End Function

    Private Sub DgvItem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Opens the edit panel for the clicked row and disables PnlSub while editing. The quantity
    ''' shown is column 3 divided by column 9; for example, 12 over 6 shows 2. The rate can be
    ''' edited with m_Editrights or when it is 0. Currow records which row the edit applies to.
    ''' </summary>
    Private Sub DgvItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        PanelEDIT.Visible = True
        PnlSub.Enabled = False
        LblEpmnm.Text = RnullS(DgvItem(2, DgvItem.CurrentRow.Index).Value)
        TxtEdQty.Text = rnull(DgvItem(3, DgvItem.CurrentRow.Index).Value) / rnull(DgvItem(9, DgvItem.CurrentRow.Index).Value)
        TxtEdRate.Text = rnull(DgvItem(4, DgvItem.CurrentRow.Index).Value)
        If m_Editrights = True Or Val(TxtEdRate.Text) = 0 Then
            TxtEdRate.ReadOnly = False
        Else
            TxtEdRate.ReadOnly = True
        End If
        Currow = DgvItem.CurrentRow.Index
        TxtEdQty.Focus()
    End Sub

    Private Sub DgvItem_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Any exception from Calc_Total is swallowed, so row validation is never cancelled by it.
    ''' </summary>
    Private Sub DgvItem_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        Try
            Call Calc_Total()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DgvItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Left Then

            End If
            If e.KeyCode = Keys.Delete Then
                If MsgBox("Delete Row", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = vbYes Then
                    ' The void is logged from column 1 before the row is removed, because the
                    ' value is read from the current row.
                    Call BilldataFn.Addvoid(RnullS(DgvItem(1, DgvItem.CurrentRow.Index).Value))
                    DgvItem.Rows.Remove(DgvItem.CurrentRow)
                    ' CheckOffer runs before Calc_Total, so the totals reflect whatever CheckOffer
                    ' leaves in the grid after the removal.
                    Call CheckOffer()
                    Call Calc_Total()
                    ' The Display list is cleared in every mode but is refilled only in on-screen
                    ' mode. Remaining rows are renumbered from 1.
                    Display.ClearFlex()
                    If m_Wsport = "F" Then
                        Dim i As Integer
                        For i = 0 To DgvItem.Rows.Count - 1
                            Display.Addtogrid(i + 1, RnullS(DgvItem.Rows(i).Cells("PM_NM").Value), "", _
                                              rnull(DgvItem.Rows(i).Cells("TRD_QTY").Value), rnull(DgvItem.Rows(i).Cells("TRD_TOT").Value), "")
                        Next
                        Display.LblNet.Text = Lblnet.Text
                        Display.LblBalance.Text = TransformN((Val(Lblnet.Text) - Val(LblColtot.Text)), 10, m_IDecpos, True)
                        Display.Lblpaid.Text = TransformN((Val(LblColtot.Text)), 10, m_IDecpos, True)
                        Display.LblOffer.Text = TransformN((Val(LblOfferAmt.Text) + Val(Lbldis.Text)), 10, m_IDecpos, True)
                    End If
                    TxtPc.Focus()
                End If
            End If

            If e.KeyCode = Keys.Enter Then
                ' Enter on column 8 sends focus back to TxtPc for the next entry; on any other
                ' column it moves to the next cell.
                If DgvItem.CurrentCell.ColumnIndex = 8 Then
                    TxtPc.Focus()
                Else
                    SendKeys.Send("{tab}")
                End If

            End If

            If e.KeyCode = Keys.F3 Then
                If DgvItem.CurrentCell.ColumnIndex = 1 Then
                    LblError.Text = RnullS(DgvItem(1, DgvItem.CurrentRow.Index).Value)
                    ' LblError carries the cell text into m_srchpromasBILL and the result back
                    ' into column 1, then is cleared.
                    m_srchpromasBILL(LblError)
                    DgvItem(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                    LblError.Text = ""
                End If
                If DgvItem.CurrentCell.ColumnIndex = 16 Then
                    LblError.Text = RnullS(DgvItem(16, DgvItem.CurrentRow.Index).Value)
                    DgvItem(16, DgvItem.CurrentRow.Index).Value = LblError.Text
                    LblError.Text = ""
                End If
            End If
            Try
                If (e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Right) And (DgvItem.CurrentCell.ColumnIndex = 1 Or DgvItem.CurrentCell.ColumnIndex = 3) Then
                End If
            Catch ex As Exception

            End Try


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' F3 searches only when sSrchFlg is "I". The flag is reset after every F3, whatever its value
    ''' was.
    ''' </summary>
    Private Sub CellKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                LblError.Text = sender.text
                m_srchpromasBILL(LblError)
                DgvItem(1, DgvItem.CurrentRow.Index).Value = LblError.Text
                sender.text = LblError.Text
                LblError.Text = ""
            End If
            sSrchFlg = ""
        End If
    End Sub
    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    End Sub

    ''' <summary>
    ''' For each payment row with a type in column 0, the amount is quantity (0 counts as 1) times
    ''' column 2. "C" amounts build ptot, and any "H" row sets Hd to "Y". If ptot would exceed the
    ''' bill, that row's rate and amount are zeroed. Example: bill 100 and a C row of 150 give ptot
    ''' 150, so 150 is backed out and the rate set to 0. On the next pass the amount is 0 and ptot
    ''' is again within the bill, so the loop exits.
    ''' </summary>
    Private Sub Calc_PayTotal()
        Dim ptot As Double
        Dim pamt As Double
        Dim At As Double
        Dim m_qty As Double
        Dim r As Integer
        Dim Tr As Integer
        Hd = ""
        ptot = 0
        pamt = 0
        PayTot = 0

        For r = 0 To DgvPay.Rows.Count - 1
            If Len(Trim(RnullS(DgvPay(0, r).Value))) <> 0 Then
                Do
                    m_qty = IIf(rnull(DgvPay(3, r).Value) = 0, 1, rnull(DgvPay(3, r).Value))
                    pamt = m_qty * rnull(DgvPay(2, r).Value)
                    PayTot = PayTot + pamt
                    ' The quantity is written back with no decimals, so an empty quantity shows 1.
                    DgvPay(3, r).Value = TransformN(m_qty, 4, 0, True)
                    DgvPay(4, r).Value = TransformN(pamt, 10, m_IDecpos, True)
                    If UCase(Trim(RnullS(DgvPay(0, r).Value))) = "C" Then
                        ptot = ptot + pamt
                    End If
                    If UCase(Trim(RnullS(DgvPay(0, r).Value))) = "H" Then
                        Hd = "Y"
                    End If
                    If ptot > Val(LblBillamt.Text) Then
                        ptot = ptot - pamt
                        PayTot = PayTot - pamt
                        DgvPay(2, r).Value = 0
                        DgvPay(4, r).Value = 0
                        LblBalancetopay.Text = TransformN((Val(LblBillamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text))), 12, m_IDecpos, True)

                    Else
                        LblBalancetopay.Text = TransformN((Val(LblBillamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text))), 12, m_IDecpos, True)

                        Exit Do
                    End If
                Loop
            End If


        Next
        ' Collected adds the grid total to cash, return, redeemed, discount-voucher, credit and
        ' card amounts. With bill 100, grid 30 and cash 50, collected is 80 and the balance is 20.
        LblColtot.Text = TransformN((PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text) + Val(TxtCreditAmt.Text) + Val(TxtCardpay.Text)), 12, m_IDecpos, True)
        LblBalancetopay.Text = TransformN((Val(LblBillamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text) + Val(LblDisvouamt.Text) + Val(TxtCreditAmt.Text) + Val(TxtCardpay.Text))), 12, m_IDecpos, True)

    End Sub
    ''' <summary>
    ''' Uses the same per-row rule as Calc_PayTotal, applied to DgvHd against LblHdAmount. The final
    ''' totals add only cash, credit and card, and no Hd flag is set.
    ''' </summary>
    Private Sub Calc_PayTotalHd()
        Dim ptot As Double
        Dim pamt As Double
        Dim At As Double
        Dim m_qty As Double
        Dim r As Integer
        Dim Tr As Integer
        ptot = 0
        pamt = 0
        PayTot = 0

        For r = 0 To DgvHd.Rows.Count - 1
            If Len(Trim(RnullS(DgvHd(0, r).Value))) <> 0 Then
                Do
                    m_qty = IIf(rnull(DgvHd(3, r).Value) = 0, 1, rnull(DgvHd(3, r).Value))
                    pamt = m_qty * rnull(DgvHd(2, r).Value)
                    PayTot = PayTot + pamt
                    DgvHd(3, r).Value = TransformN(m_qty, 4, 0, True)
                    DgvHd(4, r).Value = TransformN(pamt, 10, m_IDecpos, True)
                    If UCase(Trim(RnullS(DgvHd(0, r).Value))) = "C" Then
                        ptot = ptot + pamt
                    End If

                    If ptot > Val(LblHdAmount.Text) Then
                        ptot = ptot - pamt
                        PayTot = PayTot - pamt
                        DgvHd(2, r).Value = 0
                        DgvHd(4, r).Value = 0
                        LblBalancetopayHd.Text = TransformN((Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text))), 12, m_IDecpos, True)

                    Else
                        LblBalancetopayHd.Text = TransformN((Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text))), 12, m_IDecpos, True)

                        Exit Do
                    End If
                Loop
            End If


        Next
        LblColtotHd.Text = TransformN((PayTot + Val(TxtCashPaidHd.Text) + Val(TxtCreditAmtHd.Text) + Val(TxtCardPaidHd.Text)), 12, m_IDecpos, True)
        LblBalancetopayHd.Text = TransformN((Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text) + Val(TxtCreditAmtHd.Text) + Val(TxtCardPaidHd.Text))), 12, m_IDecpos, True)
    End Sub

End Class
End Namespace
