' The partial POSNEW form fills the stock grid with batch rows for the product code in TxtPc,
' builds the payment and offer grids, clears a finished bill and reacts to edits in the item grid.
' Showstock and CheckOffer both copy rows that BilldataFn places in a table into a new DataTable
' of string columns, bind it, then style columns by name, so those names must match the table's
' columns. Form-level fields such as TUstock, Multirate, Ofamt, Paydt and SpDt carry results
' between these methods and the rest of the form. BtnPayCash_Click runs CheckOffer, then
' Calc_Total, then ClearPayFlex, before it shows the cash panel or settles the bill at once.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opt and Id go unchanged to GetStockshow with the product code from TxtPc and
    ''' m_DefaultBranch. Any exception is swallowed, so a failure partway leaves the grid as far as
    ''' it got.
    ''' </summary>
    Private Sub Showstock(Opt, Id)
        Try


            Dim Dt As New DataTable
            Dim Dt2 As New DataTable
            Dim Dr As DataRow
            DgStock.Refresh()
            Dt2 = New DataTable
            ' The totals and the rate flag are reset on each call, so loading several products one
            ' after another never adds their stock together.
            Tstock = 0
            TUstock = 0
            Multirate = False
            BilldataFn.GetStockshow(TxtPc.Text, Opt, Dt, Id, m_DefaultBranch)
            ' Every column is string-typed because each value is formatted by TransformN or Format
            ' before it is stored.
            Dt2.Columns.Add(New DataColumn("ST_BN", GetType(String)))
            Dt2.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
            Dt2.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
            Dt2.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
            Dt2.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
            Dt2.Columns.Add(New DataColumn("ST_ID", GetType(String)))
            Dt2.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
            Dt2.Columns.Add(New DataColumn("ST_DT", GetType(String)))


            ' Stk holds the previous row's selling rate, to detect batches sold at different
            ' rates. With rates 10, 10 and 12, the third row differs and Multirate becomes True. A
            ' Stk of 0 is first replaced by the current row's rate, so with rates 0 then 12 the
            ' flag stays False.
            Dim Stk As Double
            Stk = 0
            For Each Dr In Dt.Rows
                If Stk = 0 Then
                    Stk = rnull(Dr("ST_SRT"))
                End If
                If Stk <> (rnull(Dr("st_srt"))) Then
                    Multirate = True
                End If
                Stk = rnull(Dr("ST_SRT"))
                ' TUstock sums the raw quantities of all batches before formatting, so rounding in
                ' the grid text does not affect the total.
                TUstock = TUstock + (rnull(Dr("ST_QTY")))
                ' Values are added in the Dt2 column order: quantity with 3 decimals, selling rate
                ' and MRP with m_IDecpos decimals, and the stock date as dd/MM/yyyy.
                Dt2.Rows.Add(RnullS(Dr("ST_BN")), RnullS(Dr("ST_EXP")), (TransformN(rnull(Dr("ST_QTY")), 10, 3, True)), _
                     TransformN(rnull(Dr("ST_SRT")), 10, m_IDecpos, True), _
                   TransformN(rnull(Dr("ST_mrp")), 10, m_IDecpos, True), rnull(Dr("ST_ID")), _
                   RnullS(Dr("ST_BARCODE")), Format(Rnulld(Dr("ST_DT")), "dd/MM/yyyy"))

            Next
            ' Bound once its rows are in: Mono leaves a grid filled after binding without a current
            ' row, which F12 and a double-click read.
            DgStock.DataSource = Dt2
            ' The text shows the total with no decimals, while Tag keeps the unrounded number for
            ' code that needs it.
            LblStock.Text = TransformN(TUstock, 8, 0, True)
            LblStock.Tag = TUstock

            ' Header visual styles are turned off because the header colours set next would
            ' otherwise be ignored.
            DgStock.EnableHeadersVisualStyles = False
            DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DgStock.Columns("ST_BN").Width = 70
            DgStock.Columns("ST_BN").HeaderText = "Batch"
            DgStock.Columns("ST_BN").DisplayIndex = 0
            DgStock.Columns("ST_BN").ReadOnly = True
            DgStock.Columns("ST_EXP").Width = 60
            DgStock.Columns("ST_EXP").HeaderText = "Ex.Dt"
            DgStock.Columns("ST_EXP").DisplayIndex = 1
            DgStock.Columns("ST_EXP").ReadOnly = True
            ' Column lookups by name ignore case, so "ST_exp" and "st_qty" find the ST_EXP and
            ' ST_QTY columns.
            DgStock.Columns("ST_exp").Visible = False

            DgStock.Columns("st_qty").Width = 100
            DgStock.Columns("st_qty").HeaderText = ".Qty"
            DgStock.Columns("st_qty").DisplayIndex = 2
            DgStock.Columns("st_qty").ReadOnly = True
            DgStock.Columns("st_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            DgStock.Columns("st_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' The cells hold strings already formatted by TransformN, so the displayed text comes
            ' from TransformN rather than from this numeric format.
            DgStock.Columns("st_qty").DefaultCellStyle.Format = "N3"


            DgStock.Columns("ST_SRT").Width = 100
            DgStock.Columns("ST_SRT").HeaderText = "Se.Rate"
            DgStock.Columns("ST_SRT").DisplayIndex = 3
            DgStock.Columns("ST_SRT").ReadOnly = True
            DgStock.Columns("ST_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            DgStock.Columns("ST_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before a positive number, and Trim removes it, so the
            ' format becomes, for example, "N2".
            DgStock.Columns("ST_SRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            DgStock.Columns("ST_MRP").Width = 100
            DgStock.Columns("ST_MRP").HeaderText = "M.R.P"
            DgStock.Columns("ST_MRP").DisplayIndex = 4
            DgStock.Columns("ST_MRP").ReadOnly = True
            DgStock.Columns("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            DgStock.Columns("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            DgStock.Columns("ST_MRP").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))


            DgStock.Columns("ST_ID").Width = 100
            DgStock.Columns("ST_ID").HeaderText = "Pack"
            DgStock.Columns("ST_ID").DisplayIndex = 5
            DgStock.Columns("ST_ID").ReadOnly = True
            ' The ST_ID column stays in the bound table while hidden, so code can still read it
            ' from a selected row.
            DgStock.Columns("ST_ID").Visible = False

            DgStock.Columns("ST_BARCODE").Width = 100
            DgStock.Columns("ST_BARCODE").HeaderText = "Batch"
            DgStock.Columns("ST_BARCODE").DisplayIndex = 0
            DgStock.Columns("ST_BARCODE").Visible = False

            DgStock.Columns("ST_DT").HeaderText = "Date"
            DgStock.Columns("st_dt").Visible = False
            ' Row height is set only on rows present after binding, so rows added to the grid
            ' later keep the default height.
            For Each row As DataGridViewRow In DgStock.Rows
                row.Height = 40

            Next

            For Each row As DataGridViewRow In DgStock.Rows
                row.Height = 40
            Next


        Catch ex As Exception

        End Try
        Exit Sub


    End Sub
    ''' <summary>
    ''' The default button is No, so pressing Enter keeps the form open. It then hides AltCash and
    ''' returns focus to the product code box.
    ''' </summary>
    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then

            Me.Close()
            Exit Sub
        End If
        AltCash.Visible = False
        TxtPc.Focus()

    End Sub


    ''' <summary>
    ''' Resizes the form to 1280 by 900 and moves the heading and sub panel to match. It returns no
    ''' value.
    ''' </summary>
    Function screen1280()
        Me.Size = New Size(1280, 900)
        LblHeading.Location = New Point(100, 70)
        PnlMain.Width = 1280
        PnlSub.Location = New Point(100, 100)

    End Function

    ''' <summary>
    ''' Each call replaces Paydt with a new empty table and rebinds DgvPay, so every earlier payment
    ''' row is dropped. Code, Description and Amount are read-only, Rate and Nos stay editable, and
    ''' the card number column is kept but hidden.
    ''' </summary>
    Private Sub ClearPayFlex()
        Dim Col As DataGridViewColumnCollection
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(String)))

        DgvPay.DataSource = Paydt
        DgvPay.EnableHeadersVisualStyles = False
        DgvPay.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
        DgvPay.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        Col = DgvPay.Columns
        Col("PAY_COD").Width = 70
        Col("PAY_COD").HeaderText = "Code"
        Col("PAY_COD").DisplayIndex = 0
        Col("PAY_COD").ReadOnly = True

        Col("PAY_NM").Width = 150
        Col("PAY_NM").HeaderText = "Description"
        Col("PAY_NM").DisplayIndex = 1
        Col("PAY_NM").ReadOnly = True


        Col("PAY_RATE").Width = 75
        Col("PAY_RATE").HeaderText = "Rate"
        Col("PAY_RATE").DisplayIndex = 2
        Col("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        Col("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' LTrim drops the leading space that Str gives positive numbers, giving a format such as
        ' "N2".
        Col("PAY_RATE").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

        Col("PAY_QTY").Width = 45
        Col("PAY_QTY").HeaderText = "Nos"
        Col("PAY_QTY").DisplayIndex = 3
        Col("PAY_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        Col("PAY_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Col("PAY_QTY").DefaultCellStyle.Format = "N0"


        Col("PAY_AMT").Width = 90
        Col("PAY_AMT").HeaderText = "Amount"
        Col("PAY_AMT").DisplayIndex = 4
        Col("PAY_AMT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        Col("PAY_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Col("PAY_AMT").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))
        Col("PAY_AMT").ReadOnly = True


        Col("PAY_CARDNO").Visible = False


    End Sub

    ''' <summary>
    ''' The item grid's bound table goes to XML, then to GetBILLOFFER, which fills OfferDt2 with the
    ''' offers that apply. Each offer row becomes a row of OfferDt3, shown in DgvOffer.
    ''' DgvItem.DataSource must be a DataTable, or the assignment below throws. The function sets no
    ''' return value, so a caller gets False.
    ''' </summary>
    Private Function CheckOffer() As Boolean
        Dim I As Integer

        Dim SW As New System.IO.StringWriter
        Dim Dt As New DataTable
        Dim SW2 As New System.IO.StringWriter
        Ofamt = 0
        DgvItem.Refresh()
        ' OfferDt is the same table bound to DgvItem, so setting its TableName also renames the
        ' grid's table.
        OfferDt = DgvItem.DataSource
        ' WriteXml throws on a DataTable with no name, so a name is set before serialising.
        OfferDt.TableName = "Table"
        OfferDt.WriteXml(SW)
        Billdata.Orddet = SW.ToString
        ' OfferDt2 is emptied first so offers from an earlier check do not mix with the new ones.
        OfferDt2.Clear()
        BilldataFn.GetBILLOFFER(OfferDt2, Billdata.Orddet, m_DefaultBranch)
        OfferDt3 = New DataTable
        OfferDt3.Clear()
        OfferDt3.Columns.Add(New DataColumn("Description", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("Qty", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("Amount", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_id", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("oe_pmcod", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_name", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_pmcod", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_amt", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_qty", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_dis", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("om_typ", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("oe_qty", GetType(String)))
        OfferDt3.Columns.Add(New DataColumn("oe_srt", GetType(String)))

        Dim Dr As DataRow
        For Each Dr In OfferDt2.Rows
            Dim RetnPmnm As String
            Dim Disc As String
            RetnPmnm = ""
            Disc = ""
            Dim Qty As Double
            Dim Amt As Double
            Qty = 0
            Amt = 0
            ' Type 0 is a fixed amount offer. Only this type adds to Ofamt. Its description uses
            ' the first item row whose code in column 1 matches OE_PMCOD.
            If rnull(Dr("om_typ")) = 0 Then
                Disc = " Offer Amount"
                Qty = 0 : Amt = rnull(Dr("om_amt"))
                Ofamt = Ofamt + Amt
                For i = 0 To DgvItem.Rows.Count - 1
                    ' Len is used as a condition, so any nonzero length counts as True and rows
                    ' with a blank code are skipped.
                    If Len(Trim(RnullS(DgvItem(1, i).Value))) Then
                        If Trim(RnullS(DgvItem(1, i).Value)) = Trim(RnullS(Dr("OE_PMCOD"))) Then
                            RetnPmnm = Trim(RnullS(DgvItem.Rows(i).Cells("PM_NM").Value)) & " " & Disc
                            Exit For
                        End If
                    End If
                Next
            ElseIf rnull(Dr("om_typ")) = 1 Then
                Disc = " Offer Discount"
                ' Type 1 is a percentage discount on the offer line. For example, oe_qty 2, oe_srt
                ' 50 and om_dis 10 give 2 × 50 × 10 / 100 = 10. The loop does not stop at a match,
                ' so om_dis goes into TRD_DIS of every matching row and the description comes from
                ' the last one.
                Qty = 0 : Amt = (rnull(Dr("oe_qty")) * rnull(Dr("oe_srt"))) * rnull(Dr("om_dis")) / 100
                For i = 0 To DgvItem.Rows.Count - 1
                    If Len(Trim(RnullS(DgvItem(1, i).Value))) Then
                        If Trim(RnullS(DgvItem(1, i).Value)) = Trim(RnullS(Dr("OE_PMCOD"))) Then
                            DgvItem.Rows(i).Cells("TRD_DIS").Value = rnull(Dr("om_dis"))
                            RetnPmnm = Trim(RnullS(DgvItem.Rows(i).Cells("PM_NM").Value)) & " " & Disc
                        End If
                    End If
                Next
            Else
                ' Any other type gives a free item: the product om_pmcod is looked up, and if it
                ' exists its name and om_qty are shown with amount 0. If it does not exist, the
                ' row shows an empty description and zero quantity.
                ProDataFn.GetProMas(RnullS(Dr("om_pmcod")), ProData)
                If ProData.CPM_EXIST Then
                    RetnPmnm = ProData.CPM_NM : Qty = rnull(Dr("om_qty")) : Amt = 0
                End If
            End If

            ' Only Description, Qty and Amount are shown. The other columns keep the raw offer
            ' fields on each row for later use.
            OfferDt3.Rows.Add(RetnPmnm, TransformN(Qty, 10, 3, True), _
                               TransformN(Amt, 12, m_IDecpos, True), _
                               rnull(Dr("om_id")), RnullS(Dr("oe_pmcod")), RnullS(Dr("om_name")), _
                               RnullS(Dr("om_pmcod")), rnull(Dr("om_amt")), rnull(Dr("om_qty")), _
                                                  rnull(Dr("om_dis")), rnull(Dr("om_typ")), _
                                                   rnull(Dr("oe_qty")), rnull(Dr("oe_srt")))
        Next
        DgvOffer.DataSource = OfferDt3
        DgvOffer.EnableHeadersVisualStyles = False
        DgvOffer.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
        DgvOffer.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvOffer.ReadOnly = True
        With DgvOffer.Columns
            .Item("Qty").Width = 60
            .Item("Amount").Width = 100
            .Item("Description").Width = 460
            .Item("om_id").Visible = False
            .Item("oe_pmcod").Visible = False
            .Item("om_name").Visible = False
            .Item("om_pmcod").Visible = False
            .Item("om_amt").Visible = False
            .Item("om_qty").Visible = False
            .Item("om_dis").Visible = False
            .Item("om_typ").Visible = False
            .Item("oe_qty").Visible = False
            .Item("oe_srt").Visible = False
        End With
    End Function
    ''' <summary>
    ''' Resets the bill's entry fields, totals, payment and redeem boxes, and offer grid for a new
    ''' bill. The pole display is cleared only when m_Wsport is "F".
    ''' </summary>
    Private Sub ClearAll()
        Hfil = ""
        TxtRc.Text = ""
        LblRc.Text = ""


        If m_Wsport = "F" Then
            Display.ClearFlex()
        End If
        Searchshown = False
        Txtidisper.Text = ""
        TxtMobile.Text = ""
        TxtCuname.Text = ""
        INPCASHDISCOUNTCALAMT = 0
        Ofamt = 0
        LblOfferAmt.Text = ""
        ChangedRate = 0
        TxtCreditAmt.Text = ""
        TxtCreditCode.Text = ""
        LblCreditcode.Text = ""
        TxtCardPaidHd.Text = ""
        TxtCreditAmtHd.Text = ""
        TxtCreditCodeHd.Text = ""
        LblCreditcodeHd.Text = ""
        Billtyp = 0
        ' DgvOffer is unbound, but OfferDt3 keeps its rows until CheckOffer next builds a new
        ' table.
        DgvOffer.DataSource = Nothing
        DgvOffer.Refresh()
        ICardno = ""
        FraSr.Visible = False
        FraRedeem.Visible = False

        LblRtn.Text = ""
        Lblredeemed.Text = ""
        LblDisvouamt.Text = ""
        TxtDisvouno.Text = ""
        TxtCrno.Text = ""
        Cunm = ""
        TxtRedeem.Text = ""
        LblDnet.Text = ""
        LblTax.Text = ""
        LblColtot.Text = ""
        Lbldis.Text = ""
        Lblnet.Text = ""
        LblTot.Text = ""
        LblPoint.Text = ""
        TxtMob.Text = ""
        LblBalancetopay.Text = ""
        TxtCashPaid.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""

        ' SpDt is emptied and bound again, so the item grid keeps its columns but shows no rows.
        SpDt.Clear()
        DgvItem.DataSource = SpDt

    End Sub
    ''' <summary>
    ''' Loads row Slno of the item grid back into the entry fields: the code from column 1, PmUn
    ''' from column 12 and PackId from column 13. CInt rounds PackId to the nearest whole number.
    ''' Proediting and TxtPc.Tag are set before the lookup, so they are set even when the product is
    ''' not found. LblPc is filled only when it is found.
    ''' </summary>
    Private Sub GetDetails(ByVal Slno As Integer)

        TxtPc.Text = Trim(RnullS(DgvItem(1, Slno).Value))
        PmUn = rnull(DgvItem(12, Slno).Value)
        PackId = CInt(rnull(DgvItem(13, Slno).Value))
        TxtPc.Tag = "Y"
        ProDataFn.GetProMas(TxtPc.Text, ProData)
        Proediting = True

        If ProData.CPM_EXIST Then
            ScatterItemdetails()
        End If
    End Sub

    ''' <summary>
    ''' Leaving any cell clears the error icon and the error text.
    ''' </summary>
    Private Sub DgvItem_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvItem.CellLeave
        Try

            ErrMsg.SetError(LblError, "")
            LblError.Text = ""
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ScatterItemdetails()

        LblPc.Text = ProData.CPM_NM
    End Sub

    ''' <summary>
    ''' For columns 3 and 4, the typed value is written into the cell while validation is still
    ''' running, so Calc_Total uses the new value at once. Any error is swallowed and the edit is
    ''' not cancelled.
    ''' </summary>
    Private Sub DgvItem_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvItem.CellValidating
        Try
            If e.ColumnIndex = 3 Then
                DgvItem.Refresh()

                DgvItem(3, DgvItem.CurrentRow.Index).Value = rnull(e.FormattedValue)
                Calc_Total()
                ' Padding the name with 11 dots and taking 11 characters gives a fixed width:
                ' "SOAP" becomes "SOAP.......", and longer names are cut to 11 characters.
                PoleDisplay(Mid(LblPc.Text & StrDup(11, "."), 1, 11) & " " & TransformN(0, 8, m_IDecpos, True) & "Total....." & TransformN(Val(Lblnet.Text), 10, m_IDecpos, True), 0)

            ElseIf e.ColumnIndex = 4 Then
                DgvItem(4, DgvItem.CurrentRow.Index).Value = rnull(e.FormattedValue)
                Calc_Total()
                PoleDisplay(Mid(LblPc.Text & StrDup(11, "."), 1, 11) & " " & TransformN(0, 8, m_IDecpos, True) & "Total....." & TransformN(Val(Lblnet.Text), 10, m_IDecpos, True), 0)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Nothing happens when the net amount is 0. When RepinBill is 1, a value in TxtRc is required
    ''' first.
    ''' </summary>
    Private Sub BtnPayCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPayCash.Click

        If Val(Lblnet.Text) = 0 Then
            Exit Sub
        End If

        If Sysc.RepinBill = 1 And Trim(TxtRc.Text) = "" Then
            TxtRc.Focus()
            Exit Sub
        End If
        ' The pay buttons stay disabled until BtnCashExit2_Click enables them again.
        Panelpaybuttons.Enabled = False
        ' CheckOffer runs before Calc_Total, so the TRD_DIS values and Ofamt it sets are in place
        ' when the totals are worked out.
        CheckOffer()
        Calc_Total()
        BtnPinelab.Visible = True
        PayTot = 0
        ClearPayFlex()
        LblColtot.Text = ""
        LblBalancetopay.Text = ""
        LblBillamt.Text = ""
        TxtCashPaid2.Text = " "
        TxtCashPaid.Text = ""
        TxtCreditAmt.Text = ""
        TxtCreditCode.Text = ""
        LblCreditcode.Text = ""
        LblBalancetopay2.Text = Lblnet.Text
        LblBillamt2.Text = Lblnet.Text
        ' When m_Counter is "NO", the full net amount is taken as cash paid and the cash OK
        ' handler is called directly, skipping the cash panel.
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Lblnet.Text
            LblColtot.Text = Lblnet.Text
            LblBalancetopay.Text = ""
            Me.BtnCashOk_Click(Me, e)
            Exit Sub
        End If

        PnlSub.Visible = False
        PnlSub2.Visible = True
        FraCashPayment.Visible = True
        TxtCashPaid2.Focus()
    End Sub

    ''' <summary>
    ''' Reverses the panel swap made by BtnPayCash_Click and enables the pay buttons again.
    ''' </summary>
    Private Sub BtnCashExit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashExit2.Click
        FraCashPayment.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()

    End Sub

    Private Sub TxtCashPaid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.GotFocus
        ' The Focused check ignores GotFocus events raised while the box does not actually hold
        ' focus.
        If TxtCashPaid.Focused = False Then Exit Sub

        ' Tbxt and CmdA.Tag record the last focused box and a "CASH" tag for other code on the
        ' form that reads them.
        Tbxt = TxtCashPaid
        CmdA.Tag = "CASH"
    End Sub


    Private Sub TxtCashPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.LostFocus
        ' The payment total is worked out again whenever the cash amount box loses focus, so it
        ' reflects the amount last typed.
        Calc_PayTotal()
    End Sub

    Private Sub TxtCrCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCrCode.GotFocus
        Tbxt = TxtCrCode
        CmdA.Tag = "CRCODE"
    End Sub

    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCrCode.KeyDown
        ' F3 passes TxtCrCode to m_SrchAcmas with an empty second argument.
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCrCode, "")
        End If

    End Sub


End Class
End Namespace
