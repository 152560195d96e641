' Handles the item grid of a billing form: it offers pack choices for the current row, recomputes
' line and bill totals, and moves an entry from the TxtSod fields into the payment grid.
' Packdisplay loads the product in column 1 of the current KtFlex1 row into ProData. A product
' with no extra pack quantities gets a stock check and a Calc_Total call. Any other product fills
' DgvPack with one row per pack. Calc_Total writes each row's amount, discount and two tax values
' back into KtFlex1, then sets the bill labels. AddtoPayGrid appends to the table behind DgvPay,
' then calls Calc_PayTotal.
Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

    Private Sub Packdisplay()
        Dim dt As New DataTable, b As Double
        dt = New DataTable
        ' Fills the shared ProData from the product code in column 1 of the current row; nothing
        ' below runs unless CPM_EXIST is set.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST = True Then
            ' With both CPM_Q1 and CPM_Q2 zero there is no pack choice, so the row takes CPM_UN in
            ' column 4 and the grid is skipped.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = ProData.CPM_UN
                b = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                ' Stock is checked only when CPm_Inv is 0, comparing the row quantity in column 3
                ' with column 32.
                If b > rnull(KtFlex1.TextMatrix(KtFlex1.Row, 32)) And ProData.CPm_Inv = 0 Then
                    MsgBox("Insufficient Stock")
                    ' With Sysc.Adhoc nonzero the warning is shown but the quantity stays.
                    If Sysc.Adhoc = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = 0
                        KtFlex1.CtlText = ""
                        KtFlex1.Col = 3
                    End If
                End If
                ' Totals are recomputed even when the quantity was just reset to 0.
                Calc_Total()
                KtFlex1.Focus()
                Exit Sub
            End If
            DgvPack.Visible = True
            dt.Clear()
            ' Every column is a string, so each value is formatted by TransformN before it is
            ' added.
            dt.Columns.Add(New DataColumn("p_qty", GetType(System.String)))
            dt.Columns.Add(New DataColumn("p_pac", GetType(System.String)))
            dt.Columns.Add(New DataColumn("P_prt", GetType(System.String)))
            dt.Columns.Add(New DataColumn("p_mrp", GetType(System.String)))
            dt.Columns.Add(New DataColumn("p_nrt", GetType(System.String)))
            ' The first row is the base unit; CPM_SRT fills both the Se.Rate and M.R.P columns.
            dt.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True, ""), _
               RnullS(ProData.CPM_UNP), _
               TransformN(rnull(ProData.CPM_SRT), 9, Decpos, True, ""), _
               TransformN(rnull(ProData.CPM_SRT), 9, Decpos, True, ""), _
               TransformN(rnull(ProData.CPM_NRT), 9, Decpos, True, ""))
            ' Pack rates scale the base rate by CPM_Q1 / CPM_UN, with a zero CPM_UN treated as 1;
            ' SRT 120, UN 12, Q1 6 gives 60.
            If rnull(ProData.CPM_Q1) <> 0 Then
                dt.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True, ""), _
           RnullS(ProData.CPM_P1), _
           TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos, True, ""), _
                TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos, True, ""), _
                TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos, True, ""))
            End If
            If rnull(ProData.CPM_Q2) <> 0 Then
                dt.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True, ""), _
           RnullS(ProData.CPM_P2), _
           TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos, True, ""), _
                TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos, True, ""), _
                TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, Decpos, True, ""))
            End If
            ' Column names set below must match those added to dt.
            DgvPack.DataSource = dt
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

                ' The CPM_NRT value stays in the row data but is hidden from view.
                .Item("p_nrt").Visible = False
            End With
            DgvPack.Visible = True
            DgvPack.Focus()
        End If
    End Sub

    Private Sub Calc_Total()
        Dim Qt As Double
        Dim ctax As Double, stax As Double, vamt As Double, vnetamt As Double, Add As Double, Itax As Double, Ldis As Double
        Dim Tloy As Double, vqty As Double, I As Integer, vrate As Double, Tamt As Double
        Try
            ' Totqty and Tloydis are form fields, reset here because they are only added to in the
            ' loop.
            Tloy = 0 : vrate = 0 : vnetamt = 0 : Totqty = 0 : Add = 0 : Qt = 0 : ctax = 0 : Tloydis = 0 : Ldis = 0 : Tamt = 0 : stax = 0 : Itax = 0 : vqty = 0 : vamt = 0
            LblNet.Tag = 0
            ' CheckOffer runs before the loop; its result is read back from lblOffer after the
            ' loop.
            CheckOffer()
            For I = 1 To KtFlex1.Rows - 1
                ' Rows with a blank code in column 1 are skipped and keep their old computed
                ' cells.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) = 0 Then Continue For
                Totqty = Totqty + rnull(KtFlex1.TextMatrix(I, 3)) + rnull(KtFlex1.TextMatrix(I, 5))
                vrate = Math.Round(rnull(KtFlex1.TextMatrix(I, 6)), Decpos)
                ' With m_Incl 1 and the first bill type, the column 6 rate includes both taxes and
                ' is reduced to the pre-tax rate: 118 with 9% in column 9 and 9% in column 19
                ' gives 100.
                If m_Incl = 1 And CmbBtyp.SelectedIndex = 0 Then

                    vrate = Math.Round(vrate / (100 + rnull(KtFlex1.TextMatrix(I, 9)) + rnull(KtFlex1.TextMatrix(I, 19))) * 100, Decpos)

                End If

                ' vqty holds the line amount, quantity times rate, not a quantity.
                vqty = Math.Round(rnull(KtFlex1.TextMatrix(I, 3)) * vrate, Decpos)

                ' The discount joins the row rate in column 8 and the bill rate in TxtDisper: 1000
                ' at 5% plus 2% gives 70.
                vamt = Math.Round(vqty * (rnull(KtFlex1.TextMatrix(I, 8)) + Val(TxtDisper.Text)) / 100, Decpos)

                vnetamt = Math.Round(vqty * Val(TxtDisper.Text) / 100, Decpos)

                Tloy = 0

                ' Loyalty applies only when TxtMob.Tag is set; it is rounded to m_IDecpos and
                ' added to the line discount.
                If Trim(TxtMob.Tag) <> "" Then
                    Tloy = Math.Round(vqty * rnull(KtFlex1.TextMatrix(I, 34)) / 100, m_IDecpos)
                    vamt = vamt + Tloy
                    Tloydis = Tloydis + Tloy
                Else
                    KtFlex1.TextMatrix(I, 34) = Trim(TransformN(0, 12, Decpos, True, "")) 'Clear loyalty
                End If
                ' Both taxes are charged on the amount after discount.
                Qt = vqty - vamt
                ctax = Math.Round(Qt * rnull(KtFlex1.TextMatrix(I, 19)) / 100, Decpos)
                stax = Math.Round(Qt * rnull(KtFlex1.TextMatrix(I, 9)) / 100, Decpos)
                ' The second bill type charges no tax.
                If CmbBtyp.SelectedIndex = 1 Then
                    stax = 0
                    ctax = 0
                End If
                ' Export bills without ChkTax also zero the column 9 rate, so the row keeps no
                ' tax.
                If Export = True And ChkTax.Checked = False Then
                    stax = 0
                    ctax = 0
                    KtFlex1.TextMatrix(I, 9) = 0
                End If

                Itax = Itax + stax
                Add = Add + ctax
                Ldis = Ldis + vamt
                Tamt = Tamt + vqty

                ' Column 0 is renumbered on every pass, so row numbers stay in order after edits.
                KtFlex1.TextMatrix(I, 0) = I
                KtFlex1.TextMatrix(I, 10) = Trim(TransformN(vqty, 12, Decpos, True, ""))
                KtFlex1.TextMatrix(I, 13) = Trim(TransformN(vamt, 12, Decpos, True, ""))
                KtFlex1.TextMatrix(I, 14) = Trim(TransformN(stax, 12, Decpos, True, ""))
                KtFlex1.TextMatrix(I, 22) = Trim(TransformN(ctax, 12, Decpos, True, ""))

            Next
            OfAmt = Val(lblOffer.Text)
            ' With Sysc.Tax 2 the tax becomes twice a half rounded to Decpos, so it splits into
            ' two equal parts.
            If Sysc.Tax = 2 Then
                Itax = (Math.Round(Itax / 2, Decpos)) * 2
            End If
            lblOffer.Text = TransformN(OfAmt, 12, Decpos, True, "")
            Lbltot.Text = TransformN(Tamt, 12, Decpos, True, "")
            lblDis.Text = TransformN(Ldis, 12, Decpos, True, "")
            LblTax.Text = TransformN(Itax, 12, Decpos, True, "")
            ' Net is total plus TxtAdd, minus discount, plus both tax sums and Tcess2, minus the
            ' offer.
            LblNet.Text = TransformN((Math.Round(Tamt + Val(TxtAdd.Text) - Ldis + Itax + Add + Tcess2 - OfAmt, Decpos)), 12, Decpos, True, "")

            ' With Syrouoff 100 the net is rounded to a whole number and LblNet.Tag keeps the
            ' round-off; 1234.60 becomes 1235 with a Tag of 0.4. Otherwise the Tag stays 0 from
            ' the reset above.
            If m_Sysc.Syrouoff = 100 Then
                LblNet.Tag = LblNet.Text
                LblNet.Text = TransformN((Math.Round(Tamt + Val(TxtAdd.Text) - Ldis + Itax + Add + Tcess2 - OfAmt, 0)), 12, Decpos, True, "")
                LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
            End If

            KtFlex1.Tag = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub AddtoPayGrid()
        ' A blank TxtSod adds nothing and skips the payment recalculation.
        If Len(Trim(TxtSod.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtSod.Text)) <> 0 Then
            ' DgvPay must be bound to a DataTable; the new row holds code, name with apostrophes
            ' turned to backticks, rate, quantity, amount and ICardno.
            Paydt = CType(DgvPay.DataSource, DataTable)
            Paydt.Rows.Add(Trim(TxtSod.Text), Trim(Replace(LblSod.Text, "'", "`")), _
            TransformN(Val(TxtSodrate.Text), 10, Decpos, True, ""), TransformN(Val(TxtSodqty.Text), 5, 0, True, ""), _
            TransformN(Val(LblSodamt.Text), 10, Decpos, True, ""), ICardno)
        End If
        ' Payment totals are recomputed after each added row.
        Call Calc_PayTotal()
        ' The keys go to whichever control has focus when they are processed.
        TxtSod.Text = "" : SendKeys.Send("{PGDN}") : SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvPay.Focus()
        System.Windows.Forms.Application.DoEvents() 'Handle pending events raised by the SendKeys calls above
        ' Fields are cleared once more, with the quantity reset to 1, so the next entry starts
        ' fresh.
        TxtSod.Text = "" : TxtSodqty.Text = "1" : TxtSodrate.Text = "" : LblSod.Text = "" : LblSodamt.Text = ""
        TxtSod.Focus()
    End Sub

End Class
End Namespace
