Imports allaNia

''' <summary>Figures as the screens give them: Billing's tax and a member's discount from one
''' bill to the next, a cancelled bill in the Sales Register, POS cash bills in Rep Wise, a sales return's
''' GST, a GRN cancel in the stock ledger and the points a member's bill earns. Codes start with F54.</summary>
Public Class BillingAndLoyaltyFigureTests
    ''' <summary>Product code at rate with tax % in group F54G, qty in stock at HO (none when 0), sold to F54SALES.</summary>
    Private Shared Sub Product(code As String, rate As Double, tax As Double, qty As Double)
        ' The sales account is made first, since the product row below names it in pm_saaccod.
        Account("F54SALES", "F54 SALES ACCOUNT", "SA")
        ' Both inserts are guarded by not exists, so calling again with the same code keeps the
        ' rows already there; the stock row takes pm_id from the product row, and the qty > 0 test
        ' skips it when qty is 0, as for F54L.
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_tps, pm_ig, pm_saaccod) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", " & tax & ", 'F54G', 'F54SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')",
            "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', " & qty & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and " & qty & " > 0 and not exists (select 1 from stomas where st_cod = '" & code & "')")
    End Sub

    ''' <summary>Loyalty member F54M (mobile 9000000541) of a tier-1 type with 5 % on group F54G; loyalty on, a point per currency unit, same-day redeem.</summary>
    Private Shared Sub Member()
        ' Type 954 gives 5 % on group F54G, the group every Product here goes into; the sysc
        ' update is global, so each test that calls Member first reads the three settings and
        ' writes them back in its Finally.
        Exec("insert into loyaltytype (lt_id, lt_nm, lt_ttyp, lt_ctyp, lt_freeze) select 954, 'F54 GOLD', 1, 0, 0 where not exists (select 1 from loyaltytype where lt_id = 954)",
            "insert into loyaltytypedet (ld_ltid, ld_sn, ld_gpcod, ld_per) select 954, 1, 'F54G', 5 where not exists (select 1 from loyaltytypedet where ld_ltid = 954)",
            "insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_inactive, lm_ltyp) select 'F54M', 'F54 MEMBER', '9000000541', 0, 954 where not exists (select 1 from loyaltymas where lm_cod = 'F54M')",
            "update sysc set sy_cusloy = 1, sy_cuspoint = 1, sy_samedayredeem = 1")
    End Sub

    ''' <summary>The next bill in Billing's window b: the mobile (when given), then as FigureTests.Bill types it.</summary>
    Private Shared Sub Bill(b As Billing, mobile As String, party As String, ParamArray lines() As Object)
        ' An empty mobile skips the field, which is how a bill without a member follows a member's
        ' bill in the same window.
        If mobile <> "" Then TypeIn(b.TxtMob, mobile)
        FigureTests.Bill(b, party, lines)
    End Sub

    Private Shared Function Billing(m As Mainform) As Billing
        m.BillingToolStripMenuItem.PerformClick()
        ' Last takes the newest Billing child, in case another is already open.
        Return m.MdiChildren.OfType(Of Billing)().Last()
    End Function

    ''' <summary>The number of the last bill of product code.</summary>
    Private Shared Function LastBill(code As String) As String
        ' Bill heads are joined to their lines and ordered by sh_id descending, so the first row
        ' is the newest bill holding that product.
        Return Scalar("select h.sh_no from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = '" & code & "' order by h.sh_id desc")
    End Function

    <Fact>
    Public Sub A_taxed_bill_keeps_its_paise_and_a_bill_after_a_members_takes_no_discount()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' Row 0 holds the loyalty settings as they were, for the Finally to put back.
                   Dim was = Rows("select sy_cusloy, sy_cuspoint, sy_samedayredeem from sysc")(0)
                   Try
                       Product("F54A", 42, 5, 30)
                       Member()
                       Dim b = Billing(m)
                       Bill(b, "9000000541", "CASH", "F54A", 1)
                       ' Column 13 holds the member's discount: 5 % of 42 is 2.1.
                       Assert.Equal(2.1, Val(b.KtFlex1.TextMatrix(1, 13)))
                       FigureTests.Save(b.BtnPrint)
                       Bill(b, "", "CASH", "F54A", 1)
                       Assert.Equal(0.0, Val(b.KtFlex1.TextMatrix(1, 13)))
                       ' With no member the discount is 0 and the net is 42 plus 5 % tax, 44.1,
                       ' with its paise kept rather than rounded to 44.
                       Assert.Equal(44.1, Val(b.LblNet.Text))
                   Finally
                       Exec("update sysc set sy_cusloy = " & was(0) & ", sy_cuspoint = " & was(1) & ", sy_samedayredeem = " & was(2))
                       FigureTests.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_cancelled_bill_leaves_the_sales_register()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Product("F54C", 10, 0, 30)
                   Dim b = Billing(m)
                   ' Three of F54C at 10, billed to party C001 rather than CASH.
                   Bill(b, "", "C001", "F54C", 3)
                   FigureTests.Save(b.BtnPrint)
                   Dim no = LastBill("F54C")
                   FigureTests.CancelBill(m, no)
                   Dim f = OpenFrom(Of SalesRegisterNew)(m.SalesRegisterToolStripMenuItem1)
                   ' Both ends are set to m_Date, so the register covers the day the bill and its
                   ' cancel were made.
                   f.DtpFr.Value = m_Date
                   f.DtPto.Value = m_Date
                   f.BtnOk.PerformClick()
                   ' Select returns an empty array only if no row carries the cancelled bill's
                   ' number.
                   Assert.Empty(CType(GridSource(f), DataTable).Select("BillNo = '" & no & "'"))
                   FigureTests.Close()
               End Sub)
    End Sub

    ''' <summary>Answers the next InputBox with text; the windows after it are closed.</summary>
    Private Shared Sub Answer(text As String)
        ' A form timer runs on the UI thread, so it still fires while a modal input box holds the
        ' click that opened it; it checks every 100 ms.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The input box is found as a modal form that holds a text box.
                               Dim f = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Controls.OfType(Of TextBox)().Any())
                               If f Is Nothing Then Exit Sub
                               ' Stopped at the first match, so only one input box is answered.
                               t.Stop()
                               f.Controls.OfType(Of TextBox)().First().Text = text
                               ' Set before OK is pressed, so windows opened after the answer are
                               ' closed too.
                               Ui.CloseModalForms = True
                               ' The & is stripped so a caption with a mnemonic, such as &OK,
                               ' still matches.
                               f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub Two_POS_cash_bills_with_different_names_stand_apart_in_Rep_Wise()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Product("F54W", 10, 0, 30)
                   For Each name In {"F54 WALKIN ANU", "F54 WALKIN BALU"}
                       ' A fresh POS window for each name, closed at the end of each pass.
                       Dim p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                       p.TxtRc.Text = "R01"
                       TypeIn(p.TxtPc, "F54W")
                       p.BtnPayCash.PerformClick()
                       ' Cash paid equals the net shown, so no change is due.
                       p.TxtCashPaid2.Text = Trim(p.Lblnet.Text)
                       ' Armed before the click, because the click shows the input box and does
                       ' not return until it closes.
                       Answer(name)
                       p.BtnCashOk2.PerformClick()
                       FigureTests.Close()
                   Next
                   Dim f = OpenFrom(Of RepwiseCusSales)(m.Repprosale)
                   f.DtpFr.Value = m_Date
                   f.DtpTo.Value = m_Date
                   f.BtnGenerate.PerformClick()
                   ' The first cell of each report row, where each party's heading reads Party:
                   ' and its name.
                   Dim r = f.DgvRpt.Rows.Cast(Of DataGridViewRow)().Select(Function(x) Convert.ToString(x.Cells(0).Value)).ToList()
                   Assert.Contains("Party:F54 WALKIN ANU", r)
                   Assert.Contains("Party:F54 WALKIN BALU", r)
                   FigureTests.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_sales_returns_GST_leaves_the_GST_accounts()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' 48.75 at 28 % is 13.65 of tax: halves of 6.825, each rounded on the bill.
                   Product("F62T", 48.75, 28, 30)
                   Account("F54CGST", "F54 CGST OUTPUT", "CUL")
                   Account("F54SGST", "F54 SGST OUTPUT", "CUL")
                   ' Inserts the 28 % tax row or, when one exists, points its CGST and SGST at the
                   ' test's accounts, so only this test's postings land there.
                   Exec("insert into ptxmas (tx_per, tx_nm, tx_cgstac, tx_sgstac) values (28, 'GST 28', 'F54CGST', 'F54SGST') on conflict (tx_per) do update set tx_cgstac = 'F54CGST', tx_sgstac = 'F54SGST'")
                   Dim b = Billing(m)
                   Bill(b, "", "C001", "F62T", 1)
                   FigureTests.Save(b.BtnPrint)
                   Dim c = OpenFrom(Of CreditNote)(m.SalesReturnToolStripMenuItem)
                   TypeIn(c.TxtCrCode, "C001")
                   ' The newest bill of F62T is the one returned against.
                   c.txtorderno.Text = LastBill("F62T")
                   c.BtnSrt.PerformClick()
                   c.TxtRc.Text = "R01"
                   ' Row 1, column 3 takes the quantity returned: 1.
                   Cell(c.KtFlex1, 1, 3, "1")
                   ' Net is read from the screen before Save, for the party's ledger entry checked
                   ' below.
                   Dim net = Val(c.LblNet.Text)
                   FigureTests.Save(c.BtnPrint)
                   ' The party gets back the net the screen showed, as the bill took it.
                   Assert.Equal(net, Val(Scalar("select le_amt from ledger where le_vtyp = '07' and le_cod = 'C001' and le_rn = (select sh_no from srethead order by sh_id desc limit 1)")))
                   For Each ac In {"F54CGST", "F54SGST"}
                       ' Each GST account must have some le_tc '2' entries, so the zero below
                       ' can't come from no postings at all.
                       Assert.True(Val(Scalar("select sum(le_amt) from ledger where le_tc = '2' and le_cod = '" & ac & "'")) > 0)
                       ' Entries with le_tc '2' count plus and the rest minus; the bill's 6.83 on
                       ' each account against the return's 6.83 sums to 0, and rounding to 3
                       ' places keeps float residue from failing it.
                       Assert.Equal(0.0, Val(Scalar("select round(sum(case when le_tc = '2' then le_amt else -le_amt end)::numeric, 3) from ledger where le_cod = '" & ac & "'")))
                   Next
                   FigureTests.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_GRN_cancel_stands_in_the_stock_ledger_where_it_was_made()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Product("F54L", 10, 0, 0)
                   Account("F54SUP", "F54 SUPPLIER", "SC")
                   Account("F54PUR", "F54 PURCHASE", "PU")
                   ' ac_typ 1 on the supplier and a purchase account and rate of 5 on the product
                   ' set up the GRN below.
                   Exec("update acmas set ac_typ = 1 where ac_cod = 'F54SUP'", "update promas set pm_puaccod = 'F54PUR', pm_prt = 5 where pm_cod = 'F54L'")
                   ' A GRN of 10, a bill of 1, then the GRN cancelled.
                   Dim g = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   Assert.False(TypeIn(g.txtSupCode, "F54SUP"))
                   ' The tick count mod 100000000 gives a bill number unlikely to repeat from one
                   ' run to the next.
                   TypeIn(g.txtBillNo, "F54-" & (Date.Now.Ticks Mod 100000000))
                   Cell(g.KtFlex1, 1, 1, "F54L")
                   Cell(g.KtFlex1, 1, 4, "10")
                   ' Set only around the click and cleared in Finally, so no later question is
                   ' answered yes by accident.
                   Ui.AnswerYes = True
                   Try
                       g.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The GRN number is read after Update, for the cancel form to find it.
                   Dim grn = g.LblGrn.Text
                   g.Close()
                   Dim b = Billing(m)
                   Bill(b, "", "C001", "F54L", 1)
                   FigureTests.Save(b.BtnPrint)
                   Dim f = OpenFrom(Of GRNCancel)(m.GrnCancel)
                   f.txtBranch.Text = "HO"
                   TypeIn(f.TxtGrn, grn)
                   Ui.AnswerYes = True
                   Try
                       f.BtnCancelGrn.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Dim l = OpenFrom(Of StockLedger)(m.StockLedgerToolStripMenuItem)
                   l.DtpFr.Value = m_Date
                   ' To runs to today, so entries dated by either m_Date or the machine's date
                   ' fall in range.
                   l.DtPto.Value = Date.Today
                   l.txtBc.Text = "HO"
                   l.TxtCode.Text = "F54L"
                   l.BtnOk.PerformClick()
                   Ui.Until(Function() l.DgvLed.DataSource IsNot Nothing)
                   Dim t = CType(l.DgvLed.DataSource, DataTable)
                   ' Balance is a running total: opening 0, GRN in 10 gives 10, the sale of 1
                   ' gives 9, and cancelling the GRN of 10 gives -1.
                   Assert.Equal({"Opening Stock|0", "GRN|10", "Sales|9", "GRN Cancel|-1"}, t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Particulars")) & "|" & CDbl(r("Balance"))).ToArray())
                   FigureTests.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_members_bill_earns_points_that_Redeem_Point_redeems()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim was = Rows("select sy_cusloy, sy_cuspoint, sy_samedayredeem from sysc")(0)
                   Try
                       Product("F54P", 20, 0, 30)
                       Member()
                       Dim b = Billing(m)
                       Bill(b, "9000000541", "CASH", "F54P", 1)
                       ' 20 less the member's 5 % is 19.
                       Assert.Equal(19.0, Val(b.LblNet.Text))
                       FigureTests.Save(b.BtnPrint)
                       Dim f = OpenFrom(Of Redeem)(m.RedeemPointToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtMobile, "9000000541"))
                       Dim bal = Val(f.LblBalance.Text)
                       ' At least 19, a point per unit of the 19 net; earlier runs can leave more,
                       ' and the label text is the failure message.
                       Assert.True(bal >= 19, f.LblBalance.Text)
                       f.TxtRc.Text = "R01"
                       f.TxtAmt.Text = "19"
                       f.BtnSave.PerformClick()
                       ' Save reports its result through a message that starts with the redeem
                       ' number.
                       Assert.StartsWith("Redeem No. ", Ui.LastMessage())
                       ' Typing the mobile again reloads the balance, which must drop by exactly
                       ' the 19 redeemed.
                       Assert.False(TypeIn(f.TxtMobile, "9000000541"))
                       Assert.Equal(bal - 19, Val(f.LblBalance.Text))
                   Finally
                       ' Runs whether or not an assertion failed, so the global loyalty settings
                       ' go back to what row 0 held.
                       Exec("update sysc set sy_cusloy = " & was(0) & ", sy_cuspoint = " & was(1) & ", sy_samedayredeem = " & was(2))
                       FigureTests.Close()
                   End Try
               End Sub)
    End Sub
End Class
