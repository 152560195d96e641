' Builds the bill totals and the stock and pack display for the billing grid KtFlex1. Packdisplay
' loads the current row's product into ProData and either checks quantity against stock and
' recalculates totals, or opens DgvPack so a pack size can be picked. Calc_Total recomputes every
' line and the summary labels. Showstock fills DgStock with the unexpired batches, sets TUstock
' and Multirate, and writes a pack-by-pack breakdown of stock into column 25. Showstock works from
' whatever ProData was last loaded, and the stock check in Packdisplay uses the TUstock that
' Showstock last computed, so Showstock should run for the same product first.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the product whose code is in column 1 of the current row. If the product is not
    ''' found, nothing changes. If it has no second or third pack size (CPM_Q1 and CPM_Q2 both
    ''' zero), it fills column 4 with the base unit size, warns when the quantity in column 3
    ''' exceeds TUstock, recalculates totals and returns. Otherwise it shows DgvPack with one row
    ''' per defined pack size.
    ''' </summary>
    Private Sub Packdisplay()

        Dim PackDt As New DataTable
        Dim Qty As Double
        PackDt = New DataTable
        ' ProData is filled by the lookup, and CPM_EXIST decides whether any of the code below
        ' runs.
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST = True Then
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = (ProData.CPM_UN)
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                If Qty > TUstock Then
                    MsgBox("Insufficient Stock")
                    ' With Sysc.Adhoc at zero, the oversized quantity is reset to 0 and the cursor
                    ' moves to the quantity column; any other value only shows the warning.
                    If Sysc.Adhoc = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = 0
                        KtFlex1.Col = 3
                    End If
                End If
                Calc_Total()
                KtFlex1.Focus()
                Exit Sub
            End If
            DgvPack.Visible = True
            PackDt.Clear()
            PackDt.Columns.Add(New DataColumn("p_qty", GetType(String)))
            PackDt.Columns.Add(New DataColumn("p_pac", GetType(String)))
            PackDt.Columns.Add(New DataColumn("P_prt", GetType(String)))
            PackDt.Columns.Add(New DataColumn("p_mrp", GetType(String)))
            PackDt.Columns.Add(New DataColumn("p_nrt", GetType(String)))

            ' The first row is the base pack at its stored rate. The rate goes into both the
            ' Se.Rate and M.R.P columns, and the net rate goes into the hidden p_nrt column.
            PackDt.Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True, ""), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_NRT), 9, m_IDecpos, True, ""))
            If rnull(ProData.CPM_Q1) <> 0 Then
                ' Rates for the second pack scale the base rate by pack size over base size. For
                ' example, CPM_SRT 100 for CPM_UN 10 with CPM_Q1 5 gives 50. A zero CPM_UN is
                ' replaced by 1 so the division cannot fail.
                PackDt.Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True, ""), RnullS(ProData.CPM_P1), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN((rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q1)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""))
            End If
            ' The third pack row is built the same way from CPM_Q2, and only when that size is
            ' non-zero.
            If rnull(ProData.CPM_Q2) <> 0 Then
                PackDt.Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True, ""), RnullS(ProData.CPM_P2), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN((rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN((rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q2)) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""))
            End If

            ' Binding creates one grid column per DataColumn, which the settings below look up by
            ' name.
            DgvPack.DataSource = PackDt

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
                ' The number format follows the configured decimal count, so m_IDecpos 2 gives
                ' "N2".
                .Item("p_prt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))


                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                ' The net rate stays in the bound data but is not shown.
                .Item("p_nrt").Visible = False

            End With
            DgvPack.Visible = True

            DgvPack.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every filled grid line and the bill summary. The rate in column 6 is stripped of
    ''' tax (column 9) and cess (column 19) when rates are inclusive and bill type index 0 is
    ''' selected. For example, 118 with 18% tax and no cess gives 118/118*100 = 100. Gross is
    ''' quantity times rate. The discount percentage is the line's column 8 plus the bill-wide
    ''' TxtDisper. Tax and cess are charged on gross minus discount, each rounded to m_IDecpos.
    ''' </summary>
    Private Sub Calc_Total()

        Dim r As Double
        Dim Discty As Double
        Dim total As Double
        Dim Tcess As Double
        Dim xcess As Double
        Dim xsTax As Double
        Dim RtSTax As Double
        Dim TxsTax As Double
        Dim TAmt As Double
        Dim TAmt1 As Double
        Dim i As Integer
        Try

            Tcess = 0
            TxsTax = 0
            total = 0
            TAmt = 0
            TAmt1 = 0
            ' LblNet.Tag stays 0 unless whole-number round-off applies below.
            LblNet.Tag = 0

            ' CheckOffer runs before the loop, and the offer amount is read back from lblOffer
            ' after it.
            Call CheckOffer()
            For i = 1 To KtFlex1.Rows - 1
                ' Rows with no code in column 1 are skipped and keep their old computed columns.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) <> 0 Then
                    r = rnull(KtFlex1.TextMatrix(i, 6))
                    If CDbl(m_Incl) = 1 And CmbBtyp.SelectedIndex = 0 Then
                        r = Math.Round(r / (100 + rnull(KtFlex1.TextMatrix(i, 9)) + rnull(KtFlex1.TextMatrix(i, 19))) * 100, m_IDecpos)
                    End If
                    TAmt1 = (rnull(KtFlex1.TextMatrix(i, 3))) * r

                    Discty = TAmt1 * (rnull(KtFlex1.TextMatrix(i, 8)) + Val(TxtDisper.Text)) / 100
                    TAmt = TAmt1 - Discty
                    xsTax = Math.Round(TAmt * rnull(KtFlex1.TextMatrix(i, 9)) / 100, m_IDecpos)
                    xcess = Math.Round(TAmt * rnull(KtFlex1.TextMatrix(i, 19)) / 100, m_IDecpos)
                    ' Bill type index 1 and export bills carry no tax or cess, but the discount
                    ' still applies.
                    If CmbBtyp.SelectedIndex = 1 Then
                        xcess = 0 : xsTax = 0
                    End If
                    If Export Then
                        xcess = 0 : xsTax = 0
                    End If
                    Tcess = Tcess + xcess
                    RtSTax = RtSTax + xsTax
                    total = total + Discty
                    ' Despite its name, TxsTax collects the gross before discount, which becomes
                    ' the Lbltot figure.
                    TxsTax = TxsTax + TAmt1
                    ' The serial number is the grid row index, so a blank row in between leaves a
                    ' gap in numbering.
                    KtFlex1.TextMatrix(i, 0) = i
                    KtFlex1.TextMatrix(i, 10) = Trim(TransformN(TAmt1, 12, m_IDecpos, True, ""))
                    KtFlex1.TextMatrix(i, 13) = Trim(TransformN(Discty, 12, m_IDecpos, True, ""))
                    KtFlex1.TextMatrix(i, 14) = Trim(TransformN(xsTax, 12, m_IDecpos, True, ""))
                    KtFlex1.TextMatrix(i, 22) = Trim(TransformN(xcess, 12, m_IDecpos, True, ""))
                End If
            Next i
            ' Any exception in the steps above is caught and ignored, leaving labels and rows as
            ' far as they had been updated.
            OfAmt = Val(lblOffer.Text)
            ' With Sysc.Tax 2, the tax total becomes twice a rounded half. For example, with 0
            ' decimals, 11 becomes 5.5, which rounds to 6, giving 12.
            If Sysc.Tax = 2 Then RtSTax = Math.Round(RtSTax / 2, m_IDecpos) * 2
            lblOffer.Text = TransformN(OfAmt, 12, m_IDecpos, True, "")
            Lbltot.Text = TransformN(TxsTax, 12, m_IDecpos, True, "")
            lblDis.Text = TransformN(total, 12, m_IDecpos, True, "")
            LblTax.Text = TransformN(RtSTax, 12, m_IDecpos, True, "")
            ' Net is gross + TxtAdd - discount + tax + cess + Tcess2 - offer, rounded to
            ' m_IDecpos.
            LblNet.Text = TransformN(Math.Round(TxsTax + Val(TxtAdd.Text) - total + RtSTax + Tcess + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos, True, "")
            ' With Syrouoff 100, net is rounded to a whole amount and the Tag keeps the
            ' difference. For example, 245.60 becomes 246 with a Tag of 0.40.
            If m_Sysc.Syrouoff = 100 Then
                LblNet.Tag = LblNet.Text
                LblNet.Text = TransformN(Math.Round(TxsTax + Val(TxtAdd.Text) - total + RtSTax + Tcess + Tcess2 - OfAmt, 0), 12, m_IDecpos, True, "")
                LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
            End If
            KtFlex1.Tag = ""
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Appends the entry fields as a row of the table bound to DgvPay, then refreshes the payment
    ''' total and resets the entry fields for the next item. It does nothing when TxtSod is blank.
    ''' </summary>
    Private Sub AddtoPayGrid()
        If Len(Trim(TxtSod.Text)) = 0 Then
        Else
            If Len(Trim(TxtSod.Text)) <> 0 Then
                ' DgvPay's DataSource must be the DataTable the row is added to. Single quotes in
                ' the description are stored as backticks.
                Paydt = DgvPay.DataSource
                Paydt.Rows.Add(Trim(TxtSod.Text), Trim(Replace(LblSod.Text, "'", "`")), TransformN(Val(TxtSodrate.Text), 10, m_IDecpos, True, ""), TransformN(Val(TxtSodqty.Text), 5, 0, True, ""), TransformN(Val(LblSodamt.Text), 10, m_IDecpos, True, ""), ICardno)
            End If
            Call Calc_PayTotal()
            TxtSod.Text = ""
            ' SendKeys.Send does not wait for the keys to be handled. They reach whichever control
            ' has focus when DoEvents pumps them, which here is DgvPay after the Focus call.
            System.Windows.Forms.SendKeys.Send("{PGDN}")
            System.Windows.Forms.SendKeys.Send("{UP}")
            System.Windows.Forms.SendKeys.Send("{PGDN}")
            DgvPay.Focus()
            Application.DoEvents()
            TxtSod.Text = ""
            ' Quantity defaults to 1 for the next entry.
            TxtSodqty.Text = "1"
            TxtSodrate.Text = ""
            LblSod.Text = ""
            LblSodamt.Text = ""
            TxtSod.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads stock rows for the product code in TxtPc and the branch, passing Opt and Id through to
    ''' GetStockshow. It lists the unexpired batches in DgStock, totals their quantity into TUstock
    ''' and LblStock, and flags Multirate when the selling rate changes between listed rows. It then
    ''' splits the total into counts of the three pack sizes in ProData.
    ''' </summary>
    Private Sub Showstock(Opt, Id)
        Dim Dt As New DataTable
        Dim mDt As New DataTable
        Dim PSRT As Double

        DgStock.Refresh()
        mDt = New DataTable
        ' These three shared values are reset on every call, so they describe only the rows listed
        ' this time.
        Tstock = 0
        TUstock = 0
        Multirate = False
        BilldataFn.GetStockshow(TxtPc.Text, Opt, Dt, Id, Trim(txtBranch.Text))
        mDt.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_DT", GetType(String)))

        ' The grid is bound before rows are added so its columns exist for the settings made after
        ' the loop.
        DgStock.DataSource = mDt

        PSRT = 0
        For Each Columns As DataRow In Dt.Rows
            ' Expiry dates of 1900-01-01 and 1899-12-31 are treated as no expiry. Other batches
            ' expiring on or before m_Date are skipped. Comparing yyyy-MM-dd strings orders them
            ' the same as the dates.
            If Not (Format(Rnulld(Columns.Item("ST_EXP")), "yyyy-MM-dd") = "1900-01-01") And Not (Format(Rnulld(Columns.Item("ST_EXP")), "yyyy-MM-dd") = "1899-12-31") Then
                If Format(Columns.Item("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then
                    GoTo Nxtd
                End If
            End If
            ' Only adjacent listed rows are compared, and a zero rate resets the comparison. For
            ' example, rates 10, 10, 12 set Multirate at the third row.
            If PSRT = 0 Then PSRT = rnull(Columns.Item("ST_SRT"))
            If PSRT <> rnull(Columns.Item("st_srt")) Then Multirate = True
            PSRT = rnull(Columns.Item("ST_SRT"))
            TUstock = TUstock + rnull(Columns.Item("ST_QTY"))
            ' Batch quantities show three decimals, while the label below shows the total as a
            ' whole number. LblStock.Tag keeps the raw total.
            mDt.Rows.Add(RnullS(Columns.Item("ST_BN")), RnullS(Columns.Item("ST_EXP")), TransformN(rnull(Columns.Item("ST_QTY")), 10, 3, True, ""), TransformN(rnull(Columns.Item("ST_SRT")), 10, m_IDecpos, True, ""), TransformN(rnull(Columns.Item("ST_mrp")), 10, m_IDecpos, True, ""), rnull(Columns.Item("ST_ID")), RnullS(Columns.Item("ST_BARCODE")), Format(Rnulld(Columns.Item("ST_DT")), "dd/MM/yyyy"))
Nxtd:
        Next
        LblStock.Text = TransformN(TUstock, 8, 0, True, "")
        LblStock.Tag = TUstock

        DgStock.EnableHeadersVisualStyles = False
        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White


        With DgStock.Columns
            .Item("ST_BN").Width = 70
            .Item("ST_BN").HeaderText = "Batch"
            .Item("ST_BN").DisplayIndex = 0
            .Item("ST_BN").ReadOnly = True

            .Item("ST_EXP").Width = 60
            .Item("ST_EXP").HeaderText = "Ex.Dt"
            .Item("ST_EXP").DisplayIndex = 1
            .Item("ST_EXP").ReadOnly = True
            .Item("ST_EXP").Visible = False

            .Item("ST_QTY").Width = 100
            .Item("ST_QTY").HeaderText = ".Qty"
            .Item("ST_QTY").DisplayIndex = 2
            .Item("ST_QTY").ReadOnly = True
            .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Format = "N3"

            .Item("ST_SRT").Width = 100
            .Item("ST_SRT").HeaderText = "Se.Rate"
            .Item("ST_SRT").DisplayIndex = 3
            .Item("ST_SRT").ReadOnly = True
            .Item("ST_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 4
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            .Item("ST_ID").Width = 100
            .Item("ST_ID").HeaderText = "Pack"
            .Item("ST_ID").DisplayIndex = 5
            .Item("ST_ID").ReadOnly = True
            .Item("ST_ID").Visible = False

            .Item("ST_BARCODE").Width = 70
            .Item("ST_BARCODE").HeaderText = "Batch"
            .Item("ST_BARCODE").DisplayIndex = 0
            .Item("ST_BARCODE").Visible = False
            .Item("ST_DT").HeaderText = "Date"
        End With
        ' The breakdown takes the largest of CPM_UN, CPM_Q1 and CPM_Q2 first. It subtracts that
        ' pack count times its size from TUstock, then sizes the next largest on what remains and
        ' the smallest last. ConvCffr1b counts base packs, RemCffr1b counts first packs and
        ' ConvCffr2b counts second packs, whatever their order.
        Dim ConvCffr1b, RemCffr1b, ConvCffr2b As Double
        Dim RPacs As String
        ConvCffr1b = 0
        RemCffr1b = 0
        ConvCffr2b = 0
        ' Each branch needs its size to be strictly the largest. If the two largest sizes are
        ' equal, no branch runs, every count stays zero and the text below becomes NIL.
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            ConvCffr1b = ConInt(TUstock / ProData.CPM_UN)
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                RemCffr1b = ConvCffr1b * ProData.CPM_UN
                RemCffr1b = TUstock - RemCffr1b
                RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = ConvCffr1b * ProData.CPM_UN
                    ConvCffr2b = ConvCffr2b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = ConvCffr1b * ProData.CPM_UN
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    RemCffr1b = ConvCffr1b * ProData.CPM_UN
                    RemCffr1b = RemCffr1b + (ConvCffr2b * ProData.CPM_Q2)
                    RemCffr1b = TUstock - RemCffr1b
                    RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                End If
            End If
        End If
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            RemCffr1b = ConInt(TUstock / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                ConvCffr1b = RemCffr1b * ProData.CPM_Q1
                ConvCffr1b = TUstock - ConvCffr1b
                ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = ConvCffr1b * ProData.CPM_UN
                    ConvCffr2b = ConvCffr2b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = RemCffr1b * ProData.CPM_Q1
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    ConvCffr1b = ConvCffr2b * ProData.CPM_Q2
                    ConvCffr1b = ConvCffr1b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr1b = TUstock - ConvCffr1b
                    ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                End If
            End If
        End If
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            ConvCffr2b = ConInt(TUstock / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                ConvCffr1b = ConvCffr2b * ProData.CPM_Q2
                ConvCffr1b = TUstock - ConvCffr1b
                ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    RemCffr1b = ConvCffr1b * ProData.CPM_UN
                    RemCffr1b = RemCffr1b + (ConvCffr2b * ProData.CPM_Q2)
                    RemCffr1b = TUstock - RemCffr1b
                    RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    RemCffr1b = ConvCffr2b * ProData.CPM_Q2
                    RemCffr1b = TUstock - RemCffr1b
                    RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    ConvCffr1b = ConvCffr2b * ProData.CPM_Q2
                    ConvCffr1b = ConvCffr1b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr1b = TUstock - ConvCffr1b
                    ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                End If
            End If
        End If
        ' Each non-zero count appears as count, pack name and size in brackets. For example, 2
        ' base packs named BOX of 12 give "2 BOX(12) - ".
        RPacs = ""
        If TUstock <> 0 Then
            If ConvCffr1b <> 0 Then
                RPacs = Trim(Str(ConvCffr1b)) & " " & ProData.CPM_UNP & "(" & Trim(Str(ProData.CPM_UN)) & ") - "
            End If
            If RemCffr1b <> 0 Then
                RPacs = RPacs & " " & Trim(Str(RemCffr1b)) & " " & ProData.CPM_P1 & "(" & Trim(Str(ProData.CPM_Q1)) & ") - "
            End If
            If ConvCffr2b <> 0 Then
                RPacs = RPacs & " " & Trim(Str(ConvCffr2b)) & " " & ProData.CPM_P2 & "(" & Trim(Str(ProData.CPM_Q2)) & ")  "
            End If
        Else
            RPacs = "NIL"
        End If
        ' The text is NIL when stock is zero or when every pack count comes out zero.
        If Len(Trim(RPacs)) = 0 Then
            RPacs = "NIL"
        End If
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = RPacs
    End Sub

    ''' <summary>
    ''' Closes the cash panel: clears its paid, redeemed and return fields, re-enables product code
    ''' entry and returns focus to the billing grid.
    ''' </summary>
    Private Sub BtnCashExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashExit.Click
        TxtCashPaid.Text = ""
        Lblredeemed.Text = ""
        LblRtn.Text = ""
        TxtPc.Enabled = True
        AltCash.Visible = False
        KtFlex1.Focus()

    End Sub

End Class
End Namespace
