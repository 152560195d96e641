' Runs the load, pole-display and totals logic of the DCtoInv entry form. On load it applies
' settings and branch rules, resets the screen, shows a welcome on the pole display and fills the
' copy-format list. Calc_Total turns the KtFlex1 item rows into the discount, tax and net labels,
' and Packdisplay calls it after a quantity check. AddtoPayGrid appends a row to the DgvPay table
' and calls Calc_PayTotal, which caps the payment rows at the bill amount and updates the
' collected and balance labels. These methods share form fields such as PayTot, OfAmt, Hd and
' Decpos, which sets decimal places for every formatted figure.
Namespace allaNia
Partial Public Class DCtoInv
    Inherits System.Windows.Forms.Form

    Private Sub SpRct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The service URL is set before anything else, because every later settings and branch
        ' lookup in this method goes through DbService1.
        Me.DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, Me.DbService1)
        Mainform.ToolStripStatusLabel1.Text = "F5-Customer Last Rate"
        NoPort = False
        NoPoleDisp = False
        NoPort = True
        KtFlex1.Width = DtlPanel.Width
        ClearAll()
        ClearFlex()
        ' Each half is padded and then cut to exactly 20 characters, giving a 40-character string:
        ' the firm name in the first half and the greeting in the second.
        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20), 0)
        Me.Get_Rpt(Me.CmbCopyFormat)
        ' Selecting index 0 expects Get_Rpt to have put at least one format into the list.
        Me.CmbCopyFormat.SelectedIndex = 0

        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        FraSub.BringToFront()

        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True
            Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True
            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True
            ' A fixed branch code locks the sale, copy and cancel branch boxes to that branch.
            ' Each box looks up the branch record again to show the branch name. StockCheck is
            ' taken from the first lookup.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, Me.DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False

                TxtCopybranch.ReadOnly = True
                TxtCopybranch.Text = m_BranchCode
                BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, Me.DbService1)
                LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False

                Txtcancbrcod.ReadOnly = True
                Txtcancbrcod.Text = m_BranchCode
                BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, Me.DbService1)

                Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False

            End If
            ' A user tied to a branch cannot edit any of the three branch boxes, whether or not
            ' they were filled above.
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
                TxtCopybranch.Enabled = False
                Txtcancbrcod.Enabled = False
            End If
        Else
            txtBranch.Text = m_DefaultBranch
            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch

            BRdataFn.GetBrmas(txtBranch.Text, BRdata, Me.DbService1)
        End If

        ' The validation handler is called directly so the branch checks run once on load. It
        ' receives Nothing as its event arguments, so it must not read them.
        Call txtBranch_Validating(Me, Nothing)

        BtnCopy.Enabled = False
        BtnCancel.Enabled = False
        ' A tax setting of 0 hides the tax caption and value.
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False
        End If
        ' These panels share the form area, and bringing them to the front draws them above the
        ' entry panel whenever they are shown.
        FraPending.BringToFront()
        AltCash.BringToFront()
        GrpCusrate.BringToFront()
        GrpCopy.BringToFront()
        GrpCancel.BringToFront()

    End Sub

    ''' <summary>
    ''' Callers pass a 40-character text made of two 20-character lines, and a value of 0.
    ''' </summary>
    Public Sub PoleDisplay(ByVal PolText As String, ByVal PolVal As Double)
    End Sub
    Public Function mWritePD(ByVal mdata As String, ByVal mlength As Long) As Long


    End Function
    Public Function mWritePD80(ByVal mdataArr As Byte) As Long

    End Function
    Public Function mPdState() As Long

    End Function
    Public Function mOpenUSBpd() As Long

    End Function
    Public Function mCloseUSBpd() As Long

    End Function

    Private Sub Calc_PayTotal()
        Dim PaySodamt As Double
        ' Hd is reset on every pass and is set to "Y" only if some payment row has code "H".
        Hd = ""
        Dim paysubtot As Double : paysubtot = 0 : PayTot = 0
        Dim I As Integer
        For I = 0 To DgvPay.Rows.Count - 1
            If Len(Trim(RnullS(DgvPay(0, I).Value))) <> 0 Then
                Dim PayQty As Double, Payamt As Double

                ' The loop runs at most twice per row. If adding this row takes the payment
                ' subtotal over the bill amount, the row is removed from the totals and its rate
                ' and amount are zeroed. The second pass then adds 0 and exits. Example: with a
                ' bill of 500 and an earlier row of 300, a row of qty 2 at 150 gives 600 > 500, so
                ' the row is zeroed and the balance stays at 200 less cash, returns and redeemed.
                Do
                    ' A blank or zero quantity counts as 1 and is written back to the grid.
                    PayQty = IIf(rnull(DgvPay.Item(3, I).Value) = 0, 1, rnull(DgvPay.Item(3, I).Value))
                    PaySodamt = PayQty * rnull(DgvPay.Item(2, I).Value)
                    PayTot = PayTot + PaySodamt
                    DgvPay.Item(3, I).Value = TransformN(PayQty, 4, 0)
                    DgvPay.Item(4, I).Value = TransformN(PaySodamt, 10, Decpos)
                    paysubtot = paysubtot + PaySodamt
                    If UCase(Trim(RnullS(DgvPay(0, I).Value))) = "H" Then Hd = "Y"
                    ' Only the grid rows count against the bill amount here. Cash paid, returns
                    ' and redeemed amounts do not.
                    If Not paysubtot > Val(LblBIllamt.Text) Then Exit Do
                    paysubtot = paysubtot - PaySodamt
                    PayTot = PayTot - PaySodamt
                    DgvPay.Item(2, I).Value = 0
                    DgvPay.Item(4, I).Value = 0
                    LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Me.Lblredeemed.Text)), 12, Decpos)
                Loop
                LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Me.Lblredeemed.Text)), 12, Decpos)
            End If
        Next
        ' The collected total adds cash paid, returns and redeemed amounts to the grid rows, and
        ' the balance is the bill amount minus that same sum.
        LblColtot.Text = TransformN(PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Me.Lblredeemed.Text), 12, Decpos)
        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Me.Lblredeemed.Text)), 12, Decpos)

        Call PoleDisplay("Bill Amt " & TransformN(Val(LblBIllamt.Text), 11, Decpos) & "Paid Amt " & TransformN(Val(LblColtot.Text), 11, Decpos), 0)

    End Sub

    Private Sub Packdisplay()
        Dim T As New DataTable
        T = New DataTable
        ' The product is looked up by the code in column 1 of the current item row, and nothing
        ' happens when no product record exists.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST = True Then
            ' With no alternate pack sizes, the unit goes straight into column 4. The entered
            ' quantity is checked against TUstock, and when Adhoc is 0 the quantity is reset to 0
            ' on a shortfall. Totals are recalculated and no pack list is shown.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = ProData.CPM_UN
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                If Qty > TUstock Then
                    MsgBox("Insufficient Stock")
                    If Sysc.Adhoc = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = CStr(0)
                        KtFlex1.Col = 3
                    End If

                End If
                Calc_Total()
                KtFlex1.Focus()
                Exit Sub
            End If

            DgvPack.Visible = True
            T.Clear()
            T.Columns.Add(New DataColumn("p_qty", GetType(String)))
            T.Columns.Add(New DataColumn("p_pac", GetType(String)))
            T.Columns.Add(New DataColumn("P_prt", GetType(String)))
            T.Columns.Add(New DataColumn("p_mrp", GetType(String)))
            T.Columns.Add(New DataColumn("p_nrt", GetType(String)))

            ' The first row is the base unit at its own rates. Both the Se.Rate and M.R.P columns
            ' take CPM_SRT.
            T.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_SRT), 9, Decpos), TransformN(rnull(ProData.CPM_SRT), 9, Decpos), TransformN(rnull(ProData.CPM_NRT), 9, Decpos))

            If rnull(ProData.CPM_Q1) <> 0 Then
                ' The pack rates scale the unit rate by pack qty / unit qty, and a unit qty of 0
                ' counts as 1. Example: SRT 10, UN 1 and Q1 12 give 120.
                T.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0), RnullS(ProData.CPM_P1), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos), TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos))
            End If

            If rnull(ProData.CPM_Q2) <> 0 Then
                T.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0), RnullS(ProData.CPM_P2), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos), TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos))
            End If
            DgvPack.DataSource = T
            DgvPack.EnableHeadersVisualStyles = False
            DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvPack.Columns
                .Item("p_qty").Width = 50
                .Item("p_qty").HeaderText = "Qty"
                .Item("p_qty").DisplayIndex = 0
                .Item("p_qty").ReadOnly = True
                .Item("p_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Format = "N0"
                .Item("p_pac").Width = 50
                .Item("p_pac").HeaderText = "Packing"
                .Item("p_pac").DisplayIndex = 1
                .Item("p_pac").ReadOnly = True
                .Item("p_prt").Width = 85
                .Item("p_prt").HeaderText = "Se.Rate"
                .Item("p_prt").ReadOnly = True
                .Item("p_prt").DisplayIndex = 2
                .Item("p_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_prt").DefaultCellStyle.Format = "N" & LTrim(Str(Decpos))
                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" & LTrim(Str(Decpos))
                ' The net-rate column stays in the table but is hidden from view.
                .Item("p_nrt").Visible = False
            End With
            DgvPack.Visible = True
            DgvPack.Focus()

        End If


    End Sub
    Private Sub Calc_Total()
        Try

            Dim Bil_Dis As Double = 0, Bil_Vat As Double = 0, NetServAmt As Double, Dis As Double, Netsale As Double, Linesale As Double, LineServAmt As Double
            Dim LineDisc As Double, postot As Double = 0, posdis As Double = 0, postax As Double = 0, poscess As Double = 0, posser As Double = 0, posdvat As Double = 0, posddis As Double = 0
            Dim I As Integer, FreeLine As Double

            ' The round-off amount in LblNet.Tag starts at 0 and changes only when whole-number
            ' rounding applies below.
            LblNet.Tag = 0


            ' CheckOffer runs first, because the offer amount is read from lblOffer after the row
            ' loop.
            CheckOffer()
            With KtFlex1
                For I = 1 To .Rows - 1
                    If Len(Trim(RnullS(.TextMatrix(I, 1)))) <> 0 Then
                        NetServAmt = rnull(.TextMatrix(I, 6))
                        ' For tax-inclusive rates on bill type 0, the rate is brought back to its
                        ' pre-tax value by dividing by 100 plus both percentages. Example: 118
                        ' with 9 and 9 gives 100.
                        If m_Incl = 1 And CmbBtyp.SelectedIndex = 0 Then NetServAmt = Math.Round((NetServAmt / (100 + rnull(.TextMatrix(I, 9)) + rnull(.TextMatrix(I, 19)))) * 100, Decpos)
                        LineServAmt = rnull(.TextMatrix(I, 3)) * NetServAmt
                        ' The row discount percent in column 8 and the bill-wide percent in
                        ' TxtDisper are added together before they are applied.
                        LineDisc = LineServAmt * (rnull(.TextMatrix(I, 8)) + Val(TxtDisper.Text)) / 100
                        Netsale = LineServAmt - LineDisc
                        Bil_Vat = Netsale * rnull(.TextMatrix(I, 9)) / 100
                        Bil_Vat = Math.Round(Bil_Vat, Decpos)
                        Bil_Dis = Netsale * rnull(.TextMatrix(I, 19)) / 100
                        Bil_Dis = Math.Round(Bil_Dis, Decpos)
                        ' Bill type 1 and export sales carry neither the column 9 nor the column
                        ' 19 charge.
                        If CmbBtyp.SelectedIndex = 1 Then
                            Bil_Dis = 0
                            Bil_Vat = 0
                        End If
                        If Export = True Then
                            Bil_Dis = 0
                            Bil_Vat = 0
                        End If


                        postot = postot + Bil_Dis
                        poscess = poscess + Bil_Vat
                        posdis = posdis + LineDisc
                        posdvat = posdvat + LineServAmt
                        .TextMatrix(I, 0) = CStr(I)
                        .TextMatrix(I, 10) = Trim(TransformN(LineServAmt, 12, Decpos))

                        .TextMatrix(I, 13) = Trim(TransformN(LineDisc, 12, Decpos))
                        .TextMatrix(I, 14) = Trim(TransformN(Bil_Vat, 12, Decpos))
                        .TextMatrix(I, 22) = Trim(TransformN(Bil_Dis, 12, Decpos))
                    End If

                Next
                OfAmt = Val(Me.lblOffer.Text)
                If Sysc.Tax = 2 Then
                    ' The tax is halved, rounded and doubled, so the total always splits into two
                    ' equal rounded halves under tax mode 2.
                    poscess = Math.Round(poscess / 2, Decpos) * 2
                End If
                lblOffer.Text = TransformN(Me.OfAmt, 12, Decpos)
                Lbltot.Text = TransformN(posdvat, 12, Decpos)
                lblDis.Text = TransformN(posdis, 12, Decpos)

                LblTax.Text = TransformN(poscess, 12, Decpos)
                ' Net is gross plus the added charges, minus the discount, plus both taxes and
                ' Tcess2, minus the offer.
                LblNet.Text = TransformN(Math.Round(posdvat + Val(TxtAdd.Text) - posdis + poscess + postot + Tcess2 - OfAmt, Decpos), 12, Decpos)

                ' With whole-number rounding, the Tag first holds the unrounded net and then the
                ' difference. Example: 1234.56 becomes 1235 with a Tag of 0.44.
                If m_Sysc.Syrouoff = 100 Then
                    LblNet.Tag = LblNet.Text
                    LblNet.Text = TransformN(Math.Round(posdvat + Val(TxtAdd.Text) - posdis + poscess + postot + Tcess2 - OfAmt, 0), 12, Decpos)
                    LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
                End If
                KtFlex1.Tag = ""

            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub AddtoPayGrid()

        If Len(Trim(TxtSod.Text)) = 0 Then
        Else
            If Len(Trim(TxtSod.Text)) <> 0 Then
                ' The grid's data source is used as the row table. The column order of code, name,
                ' rate, qty and amount matches the indexes that Calc_PayTotal reads.
                Paydt = DgvPay.DataSource
                ' Single quotes in the description are replaced with backquotes before the row is
                ' stored.
                Paydt.Rows.Add(Trim(TxtSod.Text), Trim(Replace(Me.LblSod.Text, "'", "`")), TransformN(Val(TxtSodrate.Text), 10, Decpos), TransformN(Val(Me.TxtSodqty.Text), 5, 0), TransformN(Val(Me.LblSodamt.Text), 10, Decpos), Me.ICardno)
            End If
            ' Totals are recalculated before the entry box is cleared, so a row over the bill
            ' amount is zeroed right away.
            Call Calc_PayTotal()
            Me.TxtSod.Text = ""
            ' The key strokes move the grid selection to its last row. DoEvents lets them take
            ' effect before the entry fields are reset.
            SendKeys.Send("{PGDN}")
            SendKeys.Send("{UP}")
            SendKeys.Send("{PGDN}")
            DgvPay.Focus()
            System.Windows.Forms.Application.DoEvents()
            Me.TxtSod.Text = ""
            ' The entry fields return to their defaults, with quantity 1, ready for the next
            ' payment code.
            Me.TxtSodqty.Text = "1"
            Me.TxtSodrate.Text = ""
            Me.LblSod.Text = ""
            Me.LblSodamt.Text = ""
            Me.TxtSod.Focus()
        End If

    End Sub

End Class
End Namespace
