' Handles item and payment entry for a job issue form built around the KtFlex1 item grid.
' Packdisplay looks up the product on the current grid row. A product with no alternate pack sizes
' is stock-checked and totalled at once, while one with pack sizes gets a pick list in DgvPack.
' Calc_Total recomputes each line amount, tax and cess from the grid, then writes the row results
' and the form totals, including the optional round-off held in LblNet.Tag. AddtoPayGrid moves the
' entry fields into the DataTable bound to DgvPay and refreshes its total through Calc_PayTotal.
Imports System.Math
Namespace allaNia
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    Private Sub Packdisplay()

        Dim Dtpack As New DataTable
        Dtpack = New DataTable
        Dim Qty As Double

        ' Loads the master record for the code in column 1 of the current row into the shared
        ' ProData; when CPM_EXIST is false nothing further happens.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST = True Then
            ' With no alternate pack quantities the base unit is used directly, so column 4 gets
            ' the base unit quantity and the line is finished here.
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = ProData.CPM_UN
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                ' The stock check applies only when CPm_Inv is 0. A quantity above TUstock is
                ' warned about, but it is reset to 0, with focus moved to column 3, only when
                ' Sysc.Adhoc is 0; otherwise the entry stands.
                If Qty > TUstock And ProData.CPm_Inv = 0 Then

                    MsgBox("Insufficient Stock")
                    If Sysc.Adhoc = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = 0
                        KtFlex1.CtlText = ""
                        KtFlex1.Col = 3
                    End If
                End If
                Calc_Total()
                KtFlex1.Focus()
            Else
                DgvPack.Visible = True


                Dtpack.Clear()
                Dtpack.Columns.Add(New DataColumn("p_qty", GetType(String)))
                Dtpack.Columns.Add(New DataColumn("p_pac", GetType(String)))
                Dtpack.Columns.Add(New DataColumn("P_prt", GetType(String)))
                Dtpack.Columns.Add(New DataColumn("p_mrp", GetType(String)))
                Dtpack.Columns.Add(New DataColumn("p_nrt", GetType(String)))
                ' The first row is the base unit, and CPM_SRT fills both its rate and M.R.P
                ' columns.
                Dtpack.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_NRT), 9, m_IDecpos, True))
                If rnull(ProData.CPM_Q1) <> 0 Then
                    ' Pack rates scale the base rate by pack quantity over base unit quantity,
                    ' with a zero base unit treated as 1; e.g. CPM_SRT 10, CPM_UN 1 and CPM_Q1 12
                    ' give a pack rate of 120.
                    Dtpack.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True), RnullS(ProData.CPM_P1), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
                End If
                ' The second pack row is added only when CPM_Q2 is non-zero, so the list holds the
                ' base row plus each non-zero pack.
                If rnull(ProData.CPM_Q2) <> 0 Then
                    Dtpack.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True), RnullS(ProData.CPM_P2), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True), TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True))
                End If

                DgvPack.DataSource = Dtpack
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
                    .Item("p_prt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                    .Item("p_mrp").Width = 85
                    .Item("p_mrp").HeaderText = "M.R.P"
                    .Item("p_mrp").ReadOnly = True
                    .Item("p_mrp").DisplayIndex = 3
                    .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("p_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
                    ' p_nrt stays in the table with the scaled net rate but is hidden from view.
                    .Item("p_nrt").Visible = False
                End With
                DgvPack.Visible = True
                DgvPack.Focus()
            End If
        End If
    End Sub
    Private Sub Calc_Total()
        Try
            Dim Pamount As Double
            Dim Ramount As Double
            Dim TaxAmt As Double
            Dim TaxAmt1 As Double
            Dim i As Integer
            Dim Value As Double
            Dim Assamt As Double
            Dim Cess As Double
            Dim Tdis As Double
            Dim TaxT As Double
            Dim TotDis As Double
            Dim TotTax As Double

            Value = 0
            Assamt = 0
            ' Totqty is a class field, so it is reset here and rebuilt from the filled rows on
            ' each call.
            Totqty = 0
            Cess = 0
            Tdis = 0
            TaxT = 0
            Pamount = 0
            Ramount = 0
            TaxAmt = 0
            TaxAmt1 = 0
            TotDis = 0
            TotTax = 0

            LblNet.Tag = 0
            ' Row 0 is the header; rows with a blank code in column 1 are skipped and keep their
            ' old column values.
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then

                    ' The total quantity counts column 3 plus column 5 of each row, while amounts
                    ' use only column 3.
                    Totqty += rnull(KtFlex1.TextMatrix(i, 3)) + rnull(KtFlex1.TextMatrix(i, 5))
                    Pamount = rnull(KtFlex1.TextMatrix(i, 16))
                    ' With m_Incl = 1, column 16 includes tax (column 9) and cess (column 19),
                    ' which are stripped, e.g. 118 at 18% tax and 0 cess gives 100.
                    If m_Incl = 1 Then Pamount = Round(Pamount / (100 + rnull(KtFlex1.TextMatrix(i, 9)) + rnull(KtFlex1.TextMatrix(i, 19))) * 100, m_IDecpos)
                    Ramount = rnull(KtFlex1.TextMatrix(i, 3)) * Pamount
                    ' TaxAmt, the line discount, is set to 0 here, so the taxable base TaxT equals
                    ' Ramount and column 13 and lblDis show zero.
                    TaxAmt = 0
                    Tdis = 0

                    TaxT = Ramount - TaxAmt
                    ' Tax and cess are each rounded per line before summing; e.g. a base of 100 at
                    ' 18% tax and 1% cess gives 18 and 1.
                    TaxAmt1 = Round(TaxT * rnull(KtFlex1.TextMatrix(i, 9)) / 100, m_IDecpos)
                    Assamt = Round(TaxT * rnull(KtFlex1.TextMatrix(i, 19)) / 100, m_IDecpos)

                    Cess += Assamt
                    TotTax += TaxAmt1
                    TotDis += TaxAmt
                    Value += Ramount

                    KtFlex1.TextMatrix(i, 0) = i
                    KtFlex1.TextMatrix(i, 10) = Trim(TransformN(Ramount, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(i, 13) = Trim(TransformN(TaxAmt, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(i, 14) = Trim(TransformN(TaxAmt1, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(i, 22) = Trim(TransformN(Assamt, 12, m_IDecpos, True))

                End If
            Next

            ' The offer amount is read back from lblOffer and rewritten formatted, so it carries
            ' across recalculations.
            OfAmt = Val(lblOffer.Text)
            If Sysc.Tax = 2 Then
                ' With Sysc.Tax = 2 the total tax becomes exactly twice a rounded half, so it
                ' splits into two equal parts; e.g. 10.004 at two decimals becomes 5.00 times 2,
                ' which is 10.00.
                TotTax = Round(TotTax / 2, m_IDecpos) * 2
            End If
            lblOffer.Text = TransformN(OfAmt, 12, m_IDecpos, True)
            Lbltot.Text = TransformN(Value, 12, m_IDecpos, True)
            lblDis.Text = TransformN(TotDis, 12, m_IDecpos, True)
            LblTax.Text = TransformN(TotTax, 12, m_IDecpos, True)
            ' The net is goods value plus TxtAdd, tax, cess and Tcess2, less discount and the
            ' offer.
            LblNet.Text = TransformN(Round(Value + Val(TxtAdd.Text) - TotDis + TotTax + Cess + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos, True)
            ' When Syrouoff is 100 the net is rounded to a whole amount and LblNet.Tag keeps the
            ' round-off; e.g. 99.60 becomes 100 with a Tag of 0.40. Otherwise the Tag keeps the 0
            ' set at the start.
            If m_Sysc.Syrouoff = 100 Then
                LblNet.Tag = LblNet.Text
                LblNet.Text = TransformN(Round(Value + Val(TxtAdd.Text) - TotDis + TotTax + Cess + Tcess2 - OfAmt, 0), 12, m_IDecpos, True)
                LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
            End If
            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try

    End Sub
    Private Sub AddtoPayGrid()
        ' Nothing is added when no code is entered in TxtSod.
        If Len(Trim(TxtSod.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtSod.Text)) <> 0 Then
            ' DgvPay must already be bound to a DataTable, since rows go into its data source
            ' rather than the grid; apostrophes in the description become backticks, and ICardno
            ' is stored with each row.
            Paydt = DgvPay.DataSource
            Paydt.Rows.Add(Trim(TxtSod.Text), Trim(Replace(LblSod.Text, "'", "`")), TransformN(Val(TxtSodrate.Text), 10, m_IDecpos, True), TransformN(Val(TxtSodqty.Text), 5, 0, True), TransformN(Val(LblSodamt.Text), 10, m_IDecpos, True), ICardno)
        End If
        Calc_PayTotal()
        TxtSod.Text = ""
        ' These keystrokes are queued and handled once DoEvents pumps messages after DgvPay has
        ' focus, which moves its view toward the last rows.
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvPay.Focus()
        Application.DoEvents()
        TxtSod.Text = ""
        ' The entry fields are cleared for the next item, with the quantity defaulting to 1.
        TxtSodqty.Text = "1"

        TxtSodrate.Text = ""
        LblSod.Text = ""
        LblSodamt.Text = ""
        TxtSod.Focus()
    End Sub


End Class
End Namespace
