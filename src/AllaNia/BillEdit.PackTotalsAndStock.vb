' Handles the pack, totals and stock side of bill editing: it offers alternative pack sizes for
' the product on the current KtFlex1 row, recalculates line and bill totals, appends payment rows
' and summarises batch stock. Showstock sets TUstock, AvgCost and Multirate from the stock rows
' and writes a pack-wise stock text into column 25 of the current row. Packdisplay compares the
' entered quantity with TUstock, so that check only means something after Showstock has run for
' the same product. Calc_Total writes per-line amounts back into the grid before filling the
' summary labels, and AddtoPayGrid adds rows to the table already bound to DgvPay.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Media

Namespace allaNia
Partial Public Class BillEdit
    Inherits Form

    ''' <summary>
    ''' Looks up the product whose code is in column 1 of the current row. A product with no
    ''' alternative sizes gets its base unit written to column 4, a stock check and a recalculation.
    ''' Otherwise DgvPack lists one row for the base pack and one for each non-zero alternative
    ''' size.
    ''' </summary>
    Private Sub Packdisplay()
        Dim Pdt = New DataTable
        Dim ReqQty As Double
        Pdt = New DataTable
        ProDataFn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), ProData)
        If ProData.CPM_EXIST Then
            If ProData.CPM_Q1 = 0 And ProData.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = ProData.CPM_UN
                ReqQty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                ' TUstock is the unexpired stock total summed by Showstock. When Sysc.Adhoc is 0
                ' an excess quantity is reset to 0 and the grid column moves back to quantity. For
                ' any other value the warning is shown but the quantity stays.
                If ReqQty > TUstock Then
                    MsgBox("Insufficient Stock")
                    If Sysc.Adhoc = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = 0
                        KtFlex1.Col = 3
                    End If
                End If
                Call Calc_Total()
                KtFlex1.Focus()
                Exit Sub
            End If

            ' Pdt is freshly created a few lines above, so Clear removes nothing and the columns
            ' below are always added to an empty table.
            DgvPack.Visible = True
            Pdt.Clear()

            With Pdt
                .Columns.Add(New DataColumn("p_qty", GetType(String)))
                .Columns.Add(New DataColumn("p_pac", GetType(String)))
                .Columns.Add(New DataColumn("P_prt", GetType(String)))
                .Columns.Add(New DataColumn("p_mrp", GetType(String)))
                .Columns.Add(New DataColumn("p_nrt", GetType(String)))
                ' The base pack row shows CPM_UN units. CPM_SRT fills both the Se.Rate and the
                ' M.R.P columns, and the net rate goes to the hidden p_nrt column.
                .Rows.Add(TransformN(rnull(ProData.CPM_UN), 5, 0, True, ""), RnullS(ProData.CPM_UNP), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_NRT), 9, m_IDecpos, True, ""))
                If rnull(ProData.CPM_Q1) <> 0 Then
                    ' Alternative pack rates scale the base rate by pack size over base size. For
                    ' example, CPM_SRT 120 for CPM_UN 12 gives a CPM_Q1 pack of 6 the rate 120 * 6
                    ' / 12 = 60. A base size of 0 is divided as 1.
                    .Rows.Add(TransformN(rnull(ProData.CPM_Q1), 5, 0, True, ""), RnullS(ProData.CPM_P1), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q1) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""))
                End If
                If rnull(ProData.CPM_Q2) <> 0 Then
                    ' Same scaling as the CPM_Q1 row, applied to the second alternative size.
                    .Rows.Add(TransformN(rnull(ProData.CPM_Q2), 5, 0, True, ""), RnullS(ProData.CPM_P2), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_SRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_NRT) * rnull(ProData.CPM_Q2) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN)), 9, m_IDecpos, True, ""))
                End If


            End With
            DgvPack.DataSource = Pdt
            DgvPack.EnableHeadersVisualStyles = False
            DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.SteelBlue
            DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White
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
                ' The numeric format is built from the decimal setting, so 2 gives "N2". LTrim
                ' removes the leading space that Str puts before positive numbers.
                .Item("p_prt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                ' The net rate stays in the bound table but is never shown.
                .Item("p_nrt").Visible = False
            End With
            DgvPack.Visible = True
            DgvPack.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every filled line and the bill totals from the grid, writing line gross, discount
    ''' and the two tax amounts into columns 10, 13, 14 and 22.
    ''' </summary>
    Private Sub Calc_Total()


        Dim Ctot, OimpTot, Item_Tax, Item_OimpTax, Tgross, Tdis, TOimpTax, Item_Total, ToItem_Dis, ToItem_OwnTax As Double
        Dim I As Integer
        Try

            Ctot = 0
            OimpTot = 0
            Item_Total = 0
            Item_Tax = 0
            Item_OimpTax = 0
            TOimpTax = 0
            Tgross = 0
            Tdis = 0
            LblNet.Tag = 0
            ' CheckOffer runs before the loop. lblOffer is then read after the loop as the offer
            ' amount that is taken off the net.
            CheckOffer()
            For I = 1 To KtFlex1.Rows - 1
                ' Rows with an empty product code are skipped, so blank rows add nothing and their
                ' amount columns are left as they were.
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    Ctot = rnull(KtFlex1.TextMatrix(I, 6))
                    ' With m_Incl set to 1 and the first bill type selected, the rate in column 6
                    ' includes both tax percentages and is reduced to a pre-tax rate. For example,
                    ' 118 with 18 and 0 gives 118 / 118 * 100 = 100.
                    If m_Incl = 1 And CmbBtyp.SelectedIndex = 0 Then Ctot = System.Math.Round(Ctot / (100 + rnull(KtFlex1.TextMatrix(I, 9)) + rnull(KtFlex1.TextMatrix(I, 19))) * 100, m_IDecpos)
                    Item_Total = System.Math.Round(rnull(KtFlex1.TextMatrix(I, 3)) * Ctot, m_IDecpos)
                    ' The discount percentage is the line's own column 8 plus the bill-wide
                    ' TxtDisper value. For example, a 1000 line with 5 and 2 gets a discount of
                    ' 70.
                    ToItem_Dis = System.Math.Round(Item_Total * (rnull(KtFlex1.TextMatrix(I, 8)) + Val(TxtDisper.Text)) / 100, m_IDecpos)
                    ToItem_OwnTax = Item_Total - ToItem_Dis
                    ' Both taxes are charged on the amount after discount. For example, 930 at 18%
                    ' gives 167.40.
                    Item_Tax = System.Math.Round(ToItem_OwnTax * rnull(KtFlex1.TextMatrix(I, 9)) / 100, m_IDecpos)
                    Item_OimpTax = System.Math.Round(ToItem_OwnTax * rnull(KtFlex1.TextMatrix(I, 19)) / 100, m_IDecpos)
                    ' Bill type index 1 and export bills both zero the two tax figures, while
                    ' gross and discount still accumulate.
                    If CmbBtyp.SelectedIndex = 1 Then
                        Item_OimpTax = 0
                        Item_Tax = 0
                    End If
                    If Export Then
                        Item_OimpTax = 0
                        Item_Tax = 0
                    End If
                    OimpTot = OimpTot + Item_OimpTax
                    TOimpTax = TOimpTax + Item_Tax
                    Tdis = Tdis + ToItem_Dis
                    Tgross = Tgross + Item_Total
                    ' The serial number is the grid row index, not a count of filled rows, so a
                    ' blank row in between leaves a gap in the numbering.
                    KtFlex1.TextMatrix(I, 0) = I

                    KtFlex1.TextMatrix(I, 10) = Trim(TransformN(Item_Total, 12, m_IDecpos, True, ""))
                    KtFlex1.TextMatrix(I, 13) = Trim(TransformN(ToItem_Dis, 12, m_IDecpos, True, ""))
                    KtFlex1.TextMatrix(I, 14) = Trim(TransformN(Item_Tax, 12, m_IDecpos, True, ""))
                    KtFlex1.TextMatrix(I, 22) = Trim(TransformN(Item_OimpTax, 12, m_IDecpos, True, ""))
                End If
            Next
            OfAmt = Val(lblOffer.Text)
            ' When Sysc.Tax is 2, the tax total is halved, rounded and doubled, so it always
            ' splits into two equal halves at the configured precision.
            If Sysc.Tax = 2 Then TOimpTax = System.Math.Round(TOimpTax / 2, m_IDecpos) * 2
            lblOffer.Text = TransformN(OfAmt, 12, m_IDecpos, True, "")
            Lbltot.Text = TransformN(Tgross, 12, m_IDecpos, True, "")
            lblDis.Text = TransformN(Tdis, 12, m_IDecpos, True, "")
            LblTax.Text = TransformN(TOimpTax, 12, m_IDecpos, True, "")
            ' Net = gross + TxtAdd - discount + tax + other tax + Tcess2 - offer, rounded to the
            ' configured decimals.
            LblNet.Text = TransformN(System.Math.Round(Tgross + Val(TxtAdd.Text) - Tdis + TOimpTax + OimpTot + Tcess2 - OfAmt, m_IDecpos), 12, m_IDecpos, True, "")

            ' ROUND 
            If m_Sysc.Syrouoff = 100 Then
                ' With round-off 100, the Tag briefly holds the unrounded net and then the
                ' difference to the whole-number net. For example, 1234.56 becomes 1235 and the
                ' Tag holds 0.44. Otherwise the Tag keeps the 0 set at the start.
                LblNet.Tag = LblNet.Text
                LblNet.Text = TransformN(System.Math.Round(Tgross + Val(TxtAdd.Text) - Tdis + TOimpTax + OimpTot + Tcess2 - OfAmt, 0), 12, m_IDecpos, True, "")
                LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
            End If
            ' This line is reached only when nothing above threw.
            KtFlex1.Tag = ""
        Catch ex As Exception
            ' An error is shown in a message box rather than raised, so the caller carries on and
            ' the labels may be only partly updated.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the entry in TxtSod to the payment table as code, description, rate, quantity, amount
    ''' and ICardno. Apostrophes in the description become backticks. Calc_PayTotal then recomputes,
    ''' and the entry fields are reset for the next entry.
    ''' </summary>
    Private Sub AddtoPayGrid()
        If Len(Trim(TxtSod.Text)) = 0 Then
            Exit Sub
        End If

        If Len(Trim(TxtSod.Text)) <> 0 Then
            ' The DataSource is used as the payment DataTable, so DgvPay must already be bound to
            ' a table with these six columns in this order.
            Paydt = DgvPay.DataSource
            With Paydt
                .Rows.Add(Trim(TxtSod.Text), Trim(Replace(LblSod.Text, "'", "`")), TransformN(Val(TxtSodrate.Text), 10, m_IDecpos, True, ""), TransformN(Val(TxtSodqty.Text), 5, 0, True, ""), TransformN(Val(LblSodamt.Text), 10, m_IDecpos, True, ""), ICardno)
            End With
        End If

        Calc_PayTotal()
        TxtSod.Text = ""
        ' The keystrokes are queued to the focused control. DoEvents lets them be processed once
        ' DgvPay has focus, moving its selection through the rows.
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvPay.Focus()
        Application.DoEvents()


        TxtSod.Text = ""
        ' The quantity field defaults to 1 for the next entry.
        TxtSodqty.Text = "1"
        TxtSodrate.Text = ""
        LblSod.Text = ""
        LblSodamt.Text = ""
        TxtSod.Focus()

    End Sub

    ''' <summary>
    ''' Reads stock rows for the product in TxtPc and the branch in txtBranch into stdt, then copies
    ''' the unexpired ones into the display table sdt bound to DgStock. Along the way it sums
    ''' TUstock, flags differing sell rates in Multirate and builds the weighted AvgCost.
    ''' </summary>
    Private Sub Showstock(ByVal Opt, ByVal Id)

        Dim stdt = New DataTable
        Dim tmp As String, Merec As Double
        Dim sdt As DataTable, mtmp As Double
        Dim N, H, M As Double
        sdt = New DataTable
        mtmp = 0
        DgStock.Refresh()
        sdt = New DataTable
        Tstock = 0
        TUstock = 0
        Multirate = False
        mtmp = 0
        BilldataFn.GetStockshow(TxtPc.Text, Opt, stdt, Id, Trim(txtBranch.Text))

        With sdt
            .Columns.Add(New DataColumn("ST_BN", GetType(String)))
            .Columns.Add(New DataColumn("ST_EXP", GetType(String)))
            .Columns.Add(New DataColumn("ST_QTY", GetType(String)))
            .Columns.Add(New DataColumn("ST_SRT", GetType(String)))
            .Columns.Add(New DataColumn("ST_MRP", GetType(String)))
            .Columns.Add(New DataColumn("ST_ID", GetType(String)))
            .Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
            .Columns.Add(New DataColumn("ST_DT", GetType(String)))
        End With
        DgStock.DataSource = sdt

        Merec = 0
        Dim dr As DataRow

        For Each dr In stdt.Rows

            ' Expiry dates of 1900-01-01 and 1899-12-31 are treated as no expiry. Any other date
            ' on or before m_Date skips the row, so expired batches count toward neither TUstock,
            ' AvgCost, Multirate nor the grid. The yyyy-MM-dd strings compare in date order.
            If Not Format(Rnulld(dr("ST_EXP")), "yyyy-MM-dd") = "1900-01-01" And Not Format(Rnulld(dr("ST_EXP")), "yyyy-MM-dd") = "1899-12-31" Then
                If Format(dr("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then
                    Continue For
                End If
            End If


            ' Merec holds the previous counted row's sell rate and is reseeded whenever it is 0. A
            ' row that follows a zero-rate row therefore never sets Multirate.
            If Merec = 0 Then
                Merec = rnull(dr.Item("ST_SRT"))
            End If
            If Not Merec = rnull(dr("st_srt")) Then
                Multirate = True
            End If
            Merec = rnull(dr.Item("ST_SRT"))

            TUstock = TUstock + rnull(dr.Item("ST_QTY"))
            ' The batch net rate is per CPM_UN units, so it is divided down to a per-unit rate
            ' before being weighted by quantity. A base size of 0 is treated as 1.
            mtmp = mtmp + (rnull(dr.Item("st_qty")) * rnull(dr("st_nrt"))) / IIf(rnull(ProData.CPM_UN) = 0, 1, rnull(ProData.CPM_UN))


            With sdt
                .Rows.Add(RnullS(dr("ST_BN")), RnullS(dr("ST_EXP")), TransformN(rnull(dr.Item("ST_QTY")), 10, 3, True, ""), TransformN(rnull(dr.Item("ST_SRT")), 10, m_IDecpos, True, ""), TransformN(rnull(dr.Item("ST_mrp")), 10, m_IDecpos, True, ""), rnull(dr("ST_ID")), RnullS(dr("ST_BARCODE")), Format(Rnulld(dr("ST_DT")), "dd/MM/yyyy"))
            End With
        Next
        LblStock.Text = TransformN(TUstock, 8, 0, True, "")
        LblStock.Tag = TUstock
        ' This gives the quantity-weighted per-unit net rate. For example, 10 at 120 and 30 at 132
        ' with CPM_UN 12 give (100 + 330) / 40 = 10.75. With zero stock the divisor becomes 1,
        ' giving 0.
        AvgCost = mtmp / IIf(TUstock = 0, 1, TUstock)
        ' STOCK SHOW
        DgStock.EnableHeadersVisualStyles = False
        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.SteelBlue
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White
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
            ' The barcode column shares display index 0 with the batch column but is hidden.
            .Item("ST_BARCODE").HeaderText = "Batch"
            .Item("ST_BARCODE").DisplayIndex = 0
            .Item("ST_BARCODE").Visible = False
            .Item("ST_DT").HeaderText = "Date"

        End With


        ' Splits TUstock into N base packs, H packs of CPM_Q1 and M packs of CPM_Q2. It starts
        ' from the largest size and passes each remainder to the next size down, applying ConInt
        ' to every quotient.
        N = 0
        H = 0
        M = 0
        ' Each of the three blocks runs only when its size is strictly the largest. If two sizes
        ' tie for largest, none runs, N, H and M stay 0 and the text below becomes "NIL".
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            N = ConInt(TUstock / ProData.CPM_UN)
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                H = N * ProData.CPM_UN
                H = TUstock - H
                H = ConInt(H / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    M = N * ProData.CPM_UN
                    M = M + (H * ProData.CPM_Q1)
                    M = TUstock - M
                    M = ConInt(M / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    M = N * ProData.CPM_UN
                    M = TUstock - M
                    M = ConInt(M / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    H = N * ProData.CPM_UN
                    H = H + (M * ProData.CPM_Q2)
                    H = TUstock - H
                    H = ConInt(H / ProData.CPM_Q1)
                End If
            End If

        End If

        ' CPM_Q1 is largest. The remainder goes to whichever of CPM_UN and CPM_Q2 is bigger, and
        ' the smallest size takes what is left of both.
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            H = ConInt(TUstock / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                N = H * ProData.CPM_Q1
                N = TUstock - N
                N = ConInt(N / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    M = N * ProData.CPM_UN
                    M = M + (H * ProData.CPM_Q1)
                    M = TUstock - M
                    M = ConInt(M / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    M = H * ProData.CPM_Q1
                    M = TUstock - M
                    M = ConInt(M / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    N = M * ProData.CPM_Q2
                    N = N + (H * ProData.CPM_Q1)
                    N = TUstock - N
                    N = ConInt(N / ProData.CPM_UN)
                End If
            End If

        End If

        ' CPM_Q2 is largest, and the rest of the stock is split between CPM_UN and CPM_Q1 in the
        ' same way.
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            M = ConInt(TUstock / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                N = M * ProData.CPM_Q2
                N = TUstock - N
                N = ConInt(N / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    H = N * ProData.CPM_UN
                    H = H + (M * ProData.CPM_Q2)
                    H = TUstock - H
                    H = ConInt(H / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    H = M * ProData.CPM_Q2
                    H = TUstock - H
                    H = ConInt(H / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    N = M * ProData.CPM_Q2
                    N = N + (H * ProData.CPM_Q1)
                    N = TUstock - N
                    N = ConInt(N / ProData.CPM_UN)
                End If
            End If

        End If

        tmp = ""
        If TUstock <> 0 Then

            ' Each non-zero count adds "count name(size) -". Trim removes the space Str puts
            ' before positive numbers.
            If N <> 0 Then tmp = Trim(Str(N)) & Chr(32) & ProData.CPM_UNP & "(" & Trim(Str(ProData.CPM_UN)) & ")" & Chr(32) & "-" & Chr(32)
            If H <> 0 Then tmp = tmp & Chr(32) & Trim(Str(H)) & Chr(32) & ProData.CPM_P1 & "(" & Trim(Str(ProData.CPM_Q1)) & ")" & Chr(32) & "-" & Chr(32)
            If M <> 0 Then tmp = tmp & Chr(32) & Trim(Str(M)) & Chr(32) & ProData.CPM_P2 & "(" & Trim(Str(ProData.CPM_Q2)) & ") " & Chr(32)

        Else
            tmp = "NIL"
        End If
        ' Non-zero stock whose three counts all came out 0 is also shown as "NIL".
        If Len(Trim(tmp)) = 0 Then tmp = "NIL"
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = tmp
    End Sub


    ''' <summary>
    ''' Leaves the cash step: clears the paid, redeemed and return fields, re-enables product code
    ''' entry, hides AltCash and returns focus to the item grid.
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
