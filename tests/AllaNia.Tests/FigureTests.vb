Imports allaNia

''' <summary>Stock, ledger and report figures as the program's screens give them: a transfer
''' to a branch made in Branch Master, a delivery note invoiced, a bill returned twice, a POS bill's
''' offer in the books, the stock ledger within a day, cash bills in Customer Wise GP, an order received
''' in full and a bank receipt's cheque number. Codes start with F48 so no other test meets them.</summary>
Public Class FigureTests
    ''' <summary>Product code at rate with qty in stock at HO, sold to the sales account F48SALES.</summary>
    Private Shared Sub Product(code As String, rate As Double, qty As Double)
        ' The sales account is made first because the product row points pm_saaccod at it; both
        ' inserts are guarded by not exists, so a second call with the same code leaves the
        ' product and its stock as they were and does not reset qty.
        Account("F48SALES", "F48 SALES ACCOUNT", "SA")
        ' The stock row takes pm_id from the product just ensured and sets st_nrt to half the
        ' rate, e.g. rate 10 gives st_nrt 5, with st_srt and st_mrp at the full rate.
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_saaccod) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", 'F48SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')",
            "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', " & qty & ", " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')")
    End Sub

    ''' <summary>The stock (st_qty, or with col the given column) of product code in branch br.</summary>
    Private Shared Function Stock(code As String, Optional br As String = "HO", Optional col As String = "st_qty") As Double
        ' coalesce makes a branch with no stock row for the product read 0 instead of failing; col
        ' lets a caller read another quantity column, such as st_dcqty.
        Return Val(Scalar("select coalesce(sum(" & col & "), 0) from stomas where st_cod = '" & code & "' and st_brcod = '" & br & "'"))
    End Function

    ''' <summary>Saves the screen with its save button, any window it opens closed.</summary>
    Friend Shared Sub Save(b As Button)
        ' While this flag is set, any modal window the save raises is closed; Finally clears it
        ' even if the click throws, so later steps still get their dialogs.
        Ui.CloseModalForms = True
        Try
            b.PerformClick()
        Finally
            Ui.CloseModalForms = False
        End Try
    End Sub

    ''' <summary>Billing from its menu in bill type typ to party, the lines (code, qty) typed into its grid.</summary>
    Private Shared Function BillingOf(m As Mainform, typ As Integer, party As String, ParamArray lines() As Object) As Billing
        m.BillingToolStripMenuItem.PerformClick()
        ' The menu opens a new Billing child each time, and Last picks the newest one over any
        ' screen left open.
        Dim b = m.MdiChildren.OfType(Of Billing)().Last()
        ' typ is the bill type's combo index: the tests below use 0 for a bill read back from
        ' salhead, 1 for a transfer read from tfrhead and 2 for a delivery note read from
        ' dcsalhead.
        b.CmbBtyp.SelectedIndex = typ
        Return Bill(b, party, lines)
    End Function

    ''' <summary>The next bill of Billing's screen b: salesman R01, the party and the lines typed in.</summary>
    Friend Shared Function Bill(b As Billing, party As String, ParamArray lines() As Object) As Billing
        ' Bill fills whatever screen it is given, so a test can call it again on the same Billing
        ' form after a save to enter the next bill.
        b.TxtRc.Text = "R01"
        ' The test expects TypeIn to return False for the party code, so any other result stops it
        ' at this field.
        Assert.False(TypeIn(b.TxtCrCode, party))
        ' lines holds (code, qty) pairs, hence Step 2: for ("F48T1", 4, "F48T2", 5), i = 0 writes
        ' row 1 and i = 2 writes row 2 (i \ 2 + 1), code in column 1 and qty in column 3.
        For i = 0 To lines.Length - 1 Step 2
            Cell(b.KtFlex1, i \ 2 + 1, 1, CStr(lines(i)))
            Cell(b.KtFlex1, i \ 2 + 1, 3, CStr(lines(i + 1)))
        Next
        b.ChkPrint.Checked = False
        Return b
    End Function

    ''' <summary>Cancels bill no through Bill Cancel, its question answered Yes; the screen is left open.</summary>
    Friend Shared Function CancelBill(m As Mainform, no As String) As Billcancel
        Dim c = OpenFrom(Of Billcancel)(m.BillCancelToolStripMenuItem)
        Assert.False(TypeIn(c.TxtBillno, no))
        ' The cancel's question is answered Yes only during the click; Finally restores the flag
        ' so a later question is not answered by accident.
        Ui.AnswerYes = True
        Try
            c.BtnCancelOk.PerformClick()
        Finally
            Ui.AnswerYes = False
        End Try
        ' The last message shown must be the confirmation, which shows the cancel went through.
        Assert.Equal("Bill Cancelled", Ui.LastMessage())
        Return c
    End Function

    Friend Shared Sub Close()
        ' Every screen is closed with modal forms closed automatically, so a window raised while
        ' screens close does not hold up the test; Finally clears the flag.
        Ui.CloseModalForms = True
        Try
            CloseAll()
        Finally
            Ui.CloseModalForms = False
        End Try
    End Sub

    <Fact>
    Public Sub A_transfer_of_two_lines_to_a_branch_made_in_Branch_Master_arrives_there_once_through_its_GRN()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Product("F48T1", 10, 50)
                   Product("F48T2", 4, 50)
                   Account("F48PUR", "F48 PURCHASE", "PU")
                   ' Both products get a purchase account before the receiving branch takes them
                   ' in through GRN Entry.
                   Exec("update promas set pm_puaccod = 'F48PUR' where pm_cod in ('F48T1', 'F48T2')")
                   Dim f = OpenFrom(Of Brmas)(m.Branch_Master)
                   ' The branch is made through the Branch Master screen itself, with code F48B,
                   ' which then serves as the party of both transfers.
                   Assert.False(TypeIn(f.txtcode, "F48B"))
                   f.txtname.Text = "F48 BRANCH"
                   f.txtprefx.Text = "F"
                   Assert.False(TypeIn(f.TxtBunit, "1"))
                   Click(f.Btnsave)
                   f.Close()
                   ' Stock is read at HO and at F48B before any transfer, so the asserts compare
                   ' differences and do not depend on stock left by earlier runs.
                   Dim a = Stock("F48T1"), c = Stock("F48T2"), a2 = Stock("F48T1", "F48B"), c2 = Stock("F48T2", "F48B")
                   ' The first transfer moves 1 of F48T1 to F48B.
                   Dim b = BillingOf(m, 1, "F48B", "F48T1", 1)
                   Save(b.BtnPrint)
                   ' The screen's next transfer, its rate column skipped now as well: two lines.
                   Bill(b, "F48B", "F48T1", 4, "F48T2", 5)
                   Assert.Equal("F48T2", b.KtFlex1.TextMatrix(2, 1))
                   Save(b.BtnPrint)
                   ' HO loses 1 + 4 = 5 of F48T1 over both transfers and 5 of F48T2 from the
                   ' second.
                   Assert.Equal(a - 5, Stock("F48T1"))
                   Assert.Equal(c - 5, Stock("F48T2"))
                   ' The receiving branch takes the transfer in by its GRN's Import, once.
                   Assert.Equal(a2, Stock("F48T1", "F48B"))
                   ' Taking the transfer that holds F48T2 picks out the second transfer only, so
                   ' the import should add 4 of F48T1 and 5 of F48T2, without the first transfer's
                   ' 1.
                   Dim no = Scalar("select max(sh_no) from tfrhead where sh_cucod = 'F48B' and sh_id = (select max(sd_shid) from tfrdet where sd_pc = 'F48T2')")
                   Dim g = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   Assert.False(TypeIn(g.txtBranch, "F48B"))
                   g.CmdImport.PerformClick()
                   Dim pend = CType(g.DgvPend.DataSource, DataTable)
                   ' The pending row is found by BillNo in the grid's DataTable; Single fails if
                   ' that transfer is listed twice or not at all, and its column 2 cell is clicked
                   ' twice to pick it.
                   ClickCell(g.DgvPend, pend.Rows.IndexOf(pend.Select("BillNo = '" & no & "'").Single()), 2, twice:=True)
                   ' Update asks a question, answered Yes here; Finally clears the flag.
                   Ui.AnswerYes = True
                   Try
                       g.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' F48B gains exactly the second transfer: a2 + 4 and c2 + 5.
                   Assert.Equal(a2 + 4, Stock("F48T1", "F48B"))
                   Assert.Equal(c2 + 5, Stock("F48T2", "F48B"))
                   ' A second Import must no longer list that transfer, so it can be taken in only
                   ' once.
                   g.CmdImport.PerformClick()
                   Assert.Empty(CType(g.DgvPend.DataSource, DataTable).Select("BillNo = '" & no & "'"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_delivery_note_invoiced_moves_its_stock_once()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Product("F48D1", 11, 30)
                   Product("F48D2", 7, 30)
                   Dim a = Stock("F48D1"), c = Stock("F48D2")
                   ' A delivery note to C001 of 3 × F48D1 at 11 and 2 × F48D2 at 7.
                   Save(BillingOf(m, 2, "C001", "F48D1", 3, "F48D2", 2).BtnPrint)
                   ' The delivery note already takes 3 off st_qty at HO and records the same 3 in
                   ' st_dcqty.
                   Assert.Equal(a - 3, Stock("F48D1"))
                   Assert.Equal(3.0, Stock("F48D1", col:="st_dcqty"))
                   ' Ordering by sh_id descending makes the first row the newest delivery note
                   ' holding F48D2.
                   Dim no = Scalar("select h.sh_no from dcsalhead h join dcsaldet d on d.sd_shid = h.sh_id where d.sd_pc = 'F48D2' order by h.sh_id desc")
                   Dim f = OpenFrom(Of DCtoInv)(m.DCToInvoiceToolStripMenuItem)
                   TypeIn(f.TxtCrCode, "C001")
                   TypeIn(f.TxtRc, "R01")
                   Click(f.CmdCust)
                   Dim pend = CType(f.DgvPend.DataSource, DataTable)
                   ' Clicking the note's pending row in column 0 and then closing the pending list
                   ' brings its lines onto the invoice.
                   ClickCell(f.DgvPend, pend.Rows.IndexOf(pend.Select("DCNo = '" & no & "'").Single()), 0)
                   f.BtnPexit.PerformClick()
                   ' Net is 3 × 11 + 2 × 7 = 33 + 14 = 47.
                   Assert.Equal(47.0, Val(f.LblNet.Text))
                   Save(f.BtnPrint)
                   Assert.Equal("1", Scalar("select sh_conflg from dcsalhead where sh_no = '" & no & "' and sh_brcod = 'HO'"))
                   ' st_qty stays at a - 3 and c - 2, so the invoice does not take the stock a
                   ' second time, while st_dcqty drops back to 0 for both products.
                   Assert.Equal(a - 3, Stock("F48D1"))
                   Assert.Equal(c - 2, Stock("F48D2"))
                   Assert.Equal(0.0, Stock("F48D1", col:="st_dcqty"))
                   Assert.Equal(0.0, Stock("F48D2", col:="st_dcqty"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_bill_returned_in_full_is_not_returned_again()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Product("F48R", 12, 30)
                   ' A sale (type 0) of 2 × F48R to C001.
                   Save(BillingOf(m, 0, "C001", "F48R", 2).BtnPrint)
                   Dim no = Scalar("select h.sh_no from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'F48R' order by h.sh_id desc")
                   ' sold is the stock after the sale, so one return should add back exactly 2.
                   Dim sold = Stock("F48R")
                   ' The same return flow runs twice against bill no; only the first pass enters a
                   ' quantity.
                   For Each time In {1, 2}
                       Dim c = OpenFrom(Of CreditNote)(m.SalesReturnToolStripMenuItem)
                       TypeIn(c.TxtCrCode, "C001")
                       c.txtorderno.Text = no
                       ' With the bill number in txtorderno, BtnSrt loads that bill's lines into
                       ' the return grid, as the first pass's assert checks.
                       c.BtnSrt.PerformClick()
                       c.TxtRc.Text = "R01"
                       If time = 1 Then
                           Assert.Equal("F48R", c.KtFlex1.TextMatrix(1, 1))
                           ' Returns 2, all that was sold.
                           Cell(c.KtFlex1, 1, 3, "2")
                       Else
                           ' Nothing of the bill is left to return: no line of it comes back.
                           Assert.Equal("", c.KtFlex1.TextMatrix(1, 1))
                       End If
                       ' The second pass saves as well; the count below shows it writes no second
                       ' return.
                       Save(c.BtnPrint)
                       c.Close()
                   Next
                   ' One srethead row for the bill and stock at sold + 2 show the second pass
                   ' added nothing.
                   Assert.Equal("1", Scalar("select count(*) from srethead where sh_ordno = '" & no & "'"))
                   Assert.Equal(sold + 2, Stock("F48R"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_POS_bill_posts_its_offer_to_the_settings_discount_account()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Product("F48OF", 100, 40)
                   Account("F48DIS", "F48 DISCOUNT ALLOWED", "PU")
                   ' The offer rows go through DBService with m_InvConstring rather than Exec,
                   ' each asserted with its statement as the failure message.
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' An offer with om_amt 24, valid from the day before to the day after, linked
                   ' to F48OF; the not exists guards keep one offer and one link across reruns.
                   For Each s In {"insert into offermas (om_name, om_typ, om_ptyp, om_pmcod, om_qty, om_amt, om_dis, om_dtf, om_dtt) select 'F48 OFFER', 0, 0, '', 0, 24, 0, current_date - 1, current_date + 1 where not exists (select 1 from offermas where om_name = 'F48 OFFER')",
                                  "insert into offerlink (ol_omid, ol_typ, ol_code, ol_name) select om_id, 0, 'F48OF', 'ITEM F48OF' from offermas where om_name = 'F48 OFFER' and not exists (select 1 from offerlink where ol_code = 'F48OF')"}
                       Assert.True(Srv.fbUPDAquery(m_InvConstring, s, "", ""), s)
                   Next
                   ' The discount account is set only for this bill; Finally sets sy_discode back
                   ' to empty even if the bill fails, so other tests do not post to F48DIS.
                   Exec("update sysc set sy_discode = 'F48DIS'")
                   Try
                       Dim p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                       p.TxtRc.Text = "R01"
                       TypeIn(p.TxtPc, "F48OF")
                       p.BtnPayCash.PerformClick()
                       ' One F48OF at 100 less the offer's 24 gives a net of 76, paid in cash
                       ' exactly.
                       Assert.Equal(76.0, Val(p.Lblnet.Text))
                       p.TxtCashPaid2.Text = "76"
                       Save(p.BtnCashOk2)
                   Finally
                       Exec("update sysc set sy_discode = ''")
                   End Try
                   Dim no = Scalar("select h.sh_no from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'F48OF' order by h.sh_id desc")
                   ' Ledger lines of voucher type '02' for this bill, each with its signed amount
                   ' le_amt × le_trn and the number of acmas rows with its code.
                   Dim led = Q("select le_cod, le_amt * le_trn as bal, (select count(*) from acmas where ac_cod = le_cod) as held from ledger where le_vtyp = '02' and le_rn = '" & no & "'")
                   ' Every line must post to an account that exists in acmas (held = 1); Dump(led)
                   ' shows the lines if not.
                   Assert.True(led.Rows.Cast(Of DataRow)().All(Function(r) CInt(r("held")) = 1), Dump(led))
                   ' The signed amounts must cancel to 0 after rounding to 2 places, so the bill's
                   ' voucher balances.
                   Assert.Equal(0.0, Math.Round(led.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("bal"))), 2))
                   Dim f = OpenFrom(Of LedgerNew)(m.Ledger)
                   f.TxtCode.Text = "F48DIS"
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = CType(f.GridControl1.DataSource, DataTable)
                   ' The row for this bill is matched on voucher type '02' and its voucher number
                   ' le_vn, both sides trimmed; Single fails if the bill shows no line or more
                   ' than one.
                   Dim line = t.Rows.Cast(Of DataRow)().Single(Function(r) Convert.ToString(r("s_vtyp")) = "02" AndAlso Trim(Convert.ToString(r("s_vou"))) = Trim(Scalar("select le_vn from ledger where le_vtyp = '02' and le_rn = '" & no & "' limit 1")))
                   ' The discount account carries the offer as a net debit of 24.
                   Assert.Equal(24.0, CDbl(line("Debit")) - CDbl(line("Credit")))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_stock_ledger_keeps_a_days_movements_in_the_order_entered()
        ' A GRN of 5 (number L9) and then a sale of 3 (number L10) on one day, the stock 2 after them.
        Exec("delete from saldet where sd_pc = 'F48L'; delete from rctdet where rd_pc = 'F48L'; delete from rcthead where rh_grn = 'L9'; delete from stomas where st_cod = 'F48L'; delete from promas where pm_cod = 'F48L'",
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('F48L', 'F48 LEDGER SOAP', 'GEN', 1)",
            "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_dt, st_vn, st_tc) select pm_cod, pm_id, 'HO', 2, 5, '2026-06-15', 'L9', 'GR' from promas where pm_cod = 'F48L'",
            "insert into rcthead (rh_grn, rh_brcod, rh_dt, rh_sup) values ('L9', 'HO', '2026-06-15', 'S001')",
            "insert into rctdet (rd_rhid, rd_grn, rd_brcod, rd_dt, rd_sno, rd_pc, rd_qty, rd_bun, rd_stid) select rh_id, 'L9', 'HO', '2026-06-15', 1, 'F48L', 5, 1, (select st_id from stomas where st_cod = 'F48L') from rcthead where rh_grn = 'L9'",
            "insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_stid, sd_no, sd_srt) select 'HO', 'F48L', '2026-06-15', 3, st_id, 'L10', 9 from stomas where st_cod = 'F48L'")
        ' The seed above deletes child rows before their parents and then rewrites them, so every
        ' run of this test sees the same two movements.
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of StockLedger)(m.StockLedgerToolStripMenuItem)
                   f.DtpFr.Value = New Date(2026, 6, 1)
                   f.DtPto.Value = New Date(2026, 6, 30)
                   f.txtBc.Text = "HO"
                   f.TxtCode.Text = "F48L"
                   f.BtnOk.PerformClick()
                   ' The grid is filled after the click, so the test waits for its data source.
                   Ui.Until(Function() f.DgvLed.DataSource IsNot Nothing)
                   Dim t = CType(f.DgvLed.DataSource, DataTable)
                   ' Balances run 0, then 0 + 5 = 5 after the GRN, then 5 - 3 = 2 after the sale,
                   ' and the rows must come in that order.
                   Assert.Equal({"Opening Stock|0", "GRN|5", "Sales|2"}, t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Particulars")) & "|" & CDbl(r("Balance"))).ToArray())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Customer_Wise_GP_keeps_each_cash_bill_under_its_own_name()
        ' Two cash bills with an empty sh_cucod and different sh_name, each with one line of the
        ' same item: 30 / 10 = 3 and 50 / 10 = 5 units at sd_lcost 5.
        Exec("delete from saldet where sd_pn = 'F48 CASH PEN'; delete from salhead where sh_no in ('F48C1', 'F48C2')",
            "insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_typ, sh_amt) values ('F48C1', '2026-10-21', 'HO', '', 'F48 WALKIN ANU', 0, 30), ('F48C2', '2026-10-21', 'HO', '', 'F48 WALKIN BALU', 0, 50)",
            "insert into saldet (sd_shid, sd_dt, sd_slno, sd_pn, sd_qty, sd_un, sd_bun, sd_amt, sd_disamt, sd_lcost) select sh_id, sh_dt, 1, 'F48 CASH PEN', sh_amt / 10, 1, 1, sh_amt, 0, 5 from salhead where sh_no in ('F48C1', 'F48C2')")
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of GPCUS)(m.CustomerWiseGPToolStripMenuItem)
                   f.DtpFr.Value = New Date(2026, 10, 21)
                   f.DtPto.Value = New Date(2026, 10, 21)
                   f.txtBc.Text = "HO"
                   f.BtnOk.PerformClick()
                   Dim t = CType(GridSource(f), DataTable)
                   ' Rows are keyed by customer name: ToDictionary throws on a repeated name, and
                   ' looking up either name fails if both bills came out under one row.
                   Dim cash = t.Rows.Cast(Of DataRow)().Where(Function(r) CStr(r("Customer")).StartsWith("F48 WALKIN")).ToDictionary(Function(r) CStr(r("Customer")), Function(r) CDbl(r("Sales")))
                   ' Each bill keeps its own 30 and 50 rather than a combined 80 under one name.
                   Assert.Equal(30.0, cash("F48 WALKIN ANU"))
                   Assert.Equal(50.0, cash("F48 WALKIN BALU"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_order_received_in_full_leaves_the_pending_orders()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' A supplier, a purchase account and a product with no stock, so the GRN is the
                   ' only source of its quantity.
                   Account("F48SUP", "F48 SUPPLIER", "SC")
                   Account("F48PUR", "F48 PURCHASE", "PU")
                   Product("F48P", 8, 0)
                   ' Purchase order 9748 is deleted and rewritten each run: one line of 6 × F48P
                   ' at 8, flag 'N'.
                   Exec("update acmas set ac_typ = 1 where ac_cod = 'F48SUP'", "update promas set pm_puaccod = 'F48PUR', pm_prt = 8 where pm_cod = 'F48P'",
                       "delete from lpodet where bi_vno = 9748; delete from lpohead where bi_vno = 9748",
                       "insert into lpohead (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg) values (9748, 'HO', now(), 'F48SUP', 'N')",
                       "insert into lpodet (bi_vno, bi_sno, bi_pmcod, bi_qty, bi_frq, bi_rt, bi_disper) values (9748, 1, 'F48P', 6, 0, 8, 0)")
                   Dim g = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   Assert.False(TypeIn(g.txtSupCode, "F48SUP"))
                   ' Date.Now.Ticks Mod 100000000 keeps the supplier bill number from repeating
                   ' across runs.
                   TypeIn(g.txtBillNo, "F48-" & (Date.Now.Ticks Mod 100000000))
                   TypeIn(g.TxtOrdno, "9748")
                   ' Reorder, ToFlex2 and LpoCon bring the order's line into the GRN grid; the
                   ' assert checks that qty 6 reached row 1, column 4.
                   g.BtnReorder.PerformClick()
                   g.BtnToFlex2.PerformClick()
                   g.BtnLpoCon.PerformClick()
                   Assert.Equal(6.0, Val(g.KtFlex1.get_TextMatrix(1, 4)))
                   Ui.AnswerYes = True
                   Try
                       g.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' An empty GRN number means the update did not go through; Ui.Messages are
                   ' joined into the failure text.
                   Assert.False(String.IsNullOrEmpty(g.LblGrn.Text), String.Join(" | ", Ui.Messages))
                   g.Close()
                   Dim f = OpenFrom(Of PendPuOrd)(m.PendingPurchaseOrderToolStripMenuItem)
                   f.BtnOk.PerformClick()
                   Dim t = CType(f.DgvOrd.DataSource, DataTable)
                   ' With nothing pending the grid may have no table at all, hence the Is Nothing
                   ' check before looking for order 9748.
                   Assert.True(t Is Nothing OrElse t.Select("bi_vno = 9748").Length = 0, Dump(t))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_bank_receipts_cheque_number_shows_in_uncleared_cheques()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim r = OpenFrom(Of ReceiptVoucher)(m.Receipt_Voucher)
                   Assert.False(TypeIn(r.TxtCode, "BANK1"))
                   r.Txtvou.Select()
                   ' Txtvou is selected first and its number kept as vn, so the uncleared list can
                   ' be searched for "01 " & vn.
                   Dim vn = Val(r.Txtvou.Text)
                   ' One line: party C001 in column 1, cheque F48CHQ7 in column 3 and 480 in
                   ' column 5.
                   Cell(r.KtFlex1, 1, 1, "C001")
                   Cell(r.KtFlex1, 1, 3, "F48CHQ7")
                   Cell(r.KtFlex1, 1, 5, "480")
                   r.CmdSave.PerformClick()
                   r.Close()
                   Dim f = OpenFrom(Of Unclearedcheques)(m.Uncleared)
                   f.TxtCode.Text = "BANK1"
                   f.txtBc.Text = "HO"
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = CType(GridSource(f), DataTable)
                   ' SingleOrDefault gives Nothing when the voucher is missing, which the next
                   ' assert reports with the grid dumped.
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(x) x("VouNo").ToString() = "01 " & vn)
                   Assert.True(line IsNot Nothing, Dump(t))
                   Assert.Equal("F48CHQ7", line("ChequeNo").ToString())
                   ' The deposited amount is the receipt line's 480.
                   Assert.Equal(480.0, CDbl(line("Deposited")))
                   f.Close()
               End Sub)
    End Sub
End Class
