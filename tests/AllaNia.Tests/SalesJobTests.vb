Imports allaNia

''' <summary>The sales screens' jobs: POS bills, offers, quotations, sales returns,
''' delivery notes, transfers, their cancel and copy screens, the e-invoice copies and redeeming
''' points. Codes start with S2 so no other test meets them.</summary>
Public Class SalesJobTests
    ''' <summary>Product code at rate with qty in stock at HO, sold to the sales account S2SALES.</summary>
    Private Shared Sub Product(code As String, rate As Double, qty As Double)
        Steps.Account("S2SALES", "S2 SALES ACCOUNT", "SA")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' Both inserts run only when no row for the code exists yet, so a second call with the
        ' same code keeps the first rate and quantity. The stock row takes pm_id from the product
        ' row, so the product insert must come first; its cost rate is half the selling rate (rate
        ' 20 gives 10). Each statement is also the failure message, so a refused insert shows its
        ' SQL.
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_saaccod) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", 'S2SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', " & qty & ", " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')"}
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    Private Shared Function Stock(code As String) As Double
        ' Sums every HO stock row of the code; Product must have made the row first, since a sum
        ' over no rows comes back null and CDbl would not accept it.
        Return CDbl(Steps.Q("select sum(st_qty) from stomas where st_cod = '" & code & "' and st_brcod = 'HO'").Rows(0)(0))
    End Function

    ''' <summary>Closes the screens the test opened; a search a closing screen opens is closed too.</summary>
    Private Shared Sub Close()
        ' The flag makes the UI helper close any modal screen that opens while the screens are
        ' closed, such as a search a form pops up on exit. Finally turns it off even when CloseAll
        ' throws, so the next test starts with modal screens left alone.
        Ui.CloseModalForms = True
        Try
            CloseAll()
        Finally
            Ui.CloseModalForms = False
        End Try
    End Sub

    <Fact>
    Public Sub A_POS_bill_is_saved_with_its_counter()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2POS", 20, 40)
                   Dim c As New CounterOpen()
                   ' The counter screen is opened directly rather than from a menu; the bill below
                   ' is expected to carry the counter this opening sets.
                   c.Show()
                   c.TxtOpb.Text = "100"
                   c.BtnOpen.PerformClick()
                   ' Waits until the counter screen has closed itself, which happens once the
                   ' opening is accepted; m_couid is read only after this.
                   Ui.Until(Function() c.IsDisposed)
                   Dim counter = m_couid
                   ' Stock is read after Product, so the expected drop of one piece holds whatever
                   ' earlier runs left in stock.
                   Dim before = Stock("S2POS")
                   Dim p = Screens.OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   p.TxtRc.Text = "R01"
                   ' Typing the code adds one piece, so the net is the single rate of 20.
                   TypeIn(p.TxtPc, "S2POS")
                   Assert.Equal(20.0, Val(p.Lblnet.Text))
                   p.BtnPayCash.PerformClick()
                   p.TxtCashPaid2.Text = "20"
                   ' Saving the cash bill can open modal screens such as a print preview; the flag
                   ' closes them so the click returns. It is reset in Finally so a failed save
                   ' does not leave it on.
                   Ui.CloseModalForms = True
                   Try
                       p.BtnCashOk2.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Assert.Equal(before - 1, Stock("S2POS"))
                   ' Earlier runs leave older bills of the same product, so the rows are ordered
                   ' by bill id descending and the first row is the bill just saved.
                   Dim bill = Steps.Q("select sh_amt, sh_couid from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2POS' order by h.sh_id desc").Rows(0)
                   Assert.Equal(20.0, CDbl(bill("sh_amt")))
                   ' Both sides go through CDbl, so a counter id stored as text or as a number
                   ' still compares equal.
                   Assert.Equal(CDbl(counter), CDbl(bill("sh_couid")))
                   Close()
               End Sub)
    End Sub
    <Fact>
    Public Sub A_POS_bill_posts_its_GST_to_the_rates_GST_accounts()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2TAX", 112, 40)
                   Steps.Account("S2CGST", "S2 CGST OUTPUT", "CUL")
                   Steps.Account("S2SGST", "S2 SGST OUTPUT", "CUL")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The 12 percent tax rate on the product points the tax master's 12 percent row
                   ' at the two test accounts; the upsert overwrites the accounts if a 12 percent
                   ' row already exists.
                   For Each s In {"update promas set pm_tps = 12 where pm_cod = 'S2TAX'",
                                  "insert into ptxmas (tx_per, tx_nm, tx_cgstac, tx_sgstac) values (12, 'GST 12', 'S2CGST', 'S2SGST') on conflict (tx_per) do update set tx_cgstac = 'S2CGST', tx_sgstac = 'S2SGST'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim p = Screens.OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   p.TxtRc.Text = "R01"
                   TypeIn(p.TxtPc, "S2TAX")
                   p.BtnPayCash.PerformClick()
                   ' The net includes tax, so the cash paid is copied from the net label to pay
                   ' the bill exactly.
                   p.TxtCashPaid2.Text = Trim(p.Lblnet.Text)
                   Ui.CloseModalForms = True
                   Try
                       p.BtnCashOk2.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   ' txble is the line's amount less its discount, the part the sales account
                   ' should be credited with.
                   Dim d = Steps.Q("select h.sh_no, d.sd_amt - d.sd_disamt as txble, d.sd_cgstamt, d.sd_sgstamt from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2TAX' order by h.sh_id desc").Rows(0)
                   Assert.True(CDbl(d("sd_cgstamt")) > 0, "no CGST on the line")
                   ' Sums the entries of the given account with voucher type 02 and le_tc 2 at HO
                   ' for this bill number. coalesce turns no entries into 0, so a missing posting
                   ' fails the equality below with a number instead of a null.
                   Dim Credit = Function(code As String) CDbl(Steps.Q("select coalesce(sum(le_amt), 0) from ledger where le_vtyp = '02' and le_tc = '2' and le_bc = 'HO' and le_rn = '" & CStr(d("sh_no")) & "' and le_cod = '" & code & "'").Rows(0)(0))
                   ' The last argument is a precision of 2, so amounts are compared after rounding
                   ' to two decimals, which absorbs rounding in the tax split.
                   Assert.Equal(CDbl(d("txble")), Credit("S2SALES"), 2)
                   Assert.Equal(CDbl(d("sd_cgstamt")), Credit("S2CGST"), 2)
                   Assert.Equal(CDbl(d("sd_sgstamt")), Credit("S2SGST"), 2)
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_POS_bill_of_a_product_whose_MRP_is_0_is_saved()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2M0", 12, 10)
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' Product never overwrites existing rows, so the MRP is set to 0 by these
                   ' updates on both the stock row and the product row.
                   Assert.True(Srv.fbUPDAquery(m_Constring, "update stomas set st_mrp = 0 where st_cod = 'S2M0'", "", ""))
                   Assert.True(Srv.fbUPDAquery(m_Constring, "update promas set pm_mrp = 0 where pm_cod = 'S2M0'", "", ""))
                   Dim p = Screens.OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   ' Tab leaves the item box for the grid: the item goes into the bill.
                   TypeIn(p.TxtPc, "S2M0")
                   ' The bill keeps the selling rate of 12 even though the MRP is 0.
                   Assert.Equal(12.0, Val(p.Lblnet.Text))
                   p.BtnPayCash.PerformClick()
                   p.TxtCashPaid2.Text = "12"
                   Ui.CloseModalForms = True
                   Try
                       p.BtnCashOk2.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Dim line = Steps.Q("select h.sh_amt, d.sd_mrp from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2M0' order by h.sh_id desc").Rows(0)
                   Assert.Equal(12.0, CDbl(line("sh_amt")))
                   ' The saved line keeps the MRP of 0 rather than taking a value from elsewhere.
                   Assert.Equal(0.0, CDbl(line("sd_mrp")))
                   Close()
               End Sub)
    End Sub
    ''' <summary>Answers the next InputBox with text (a timer finds it once it is shown).</summary>
    Private Shared Sub Answer(text As String)
        ' A Windows Forms timer ticks on the UI thread, and a modal InputBox keeps pumping
        ' messages, so the tick can reach the box while the click that opened it is still waiting.
        ' Answer must therefore be called before that click.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' The first open modal form with a text box is taken to be the
                                   ' InputBox; other forms are skipped until the next tick.
                                   If f.Modal AndAlso f.Controls.OfType(Of TextBox)().Any() Then
                                       ' The timer stops before it fills the box, so it answers
                                       ' one box only and does not touch later dialogs.
                                       t.Stop()
                                       f.Controls.OfType(Of TextBox)().First().Text = text
                                       ' The OK button is found by caption with the mnemonic
                                       ' ampersand removed, so "&OK" matches; First throws if the
                                       ' form has no such button.
                                       f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub A_quotation_is_saved_and_loaded_again()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2QT", 15, 10)
                   Dim q = Screens.OpenFrom(Of QUOTE)(m.QuotationToolStripMenuItem)
                   TypeIn(q.TxtRc, "R01")
                   TypeIn(q.TxtCrCode, "C001")
                   ' Column 1 takes the product code, column 2 then shows its name and column 3
                   ' takes the quantity: 4 at 15 gives a net of 60.
                   Steps.Cell(q.KtFlex1, 1, 1, "S2QT")
                   Assert.StartsWith("ITEM S2QT", q.KtFlex1.TextMatrix(1, 2))
                   Steps.Cell(q.KtFlex1, 1, 3, "4")
                   Assert.Equal(60.0, Val(q.LblNet.Text))
                   Ui.CloseModalForms = True
                   Try
                       ' Print saves the quotation; the preview or message it opens is closed by
                       ' the flag.
                       q.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   ' The newest quotation holding this product is the one just saved; its number
                   ' is then used to load it back.
                   Dim no = Screens.Scalar("select sh_no from quothead h join quotdet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2QT' order by h.sh_id desc")
                   Assert.NotNull(no)
                   Assert.Equal("60", Screens.Scalar("select sh_amt from quothead where sh_no = '" & no & "' and sh_brcod = 'HO'"))
                   ' The timer is set before Edit, because Edit asks for the quotation number in
                   ' an InputBox and does not return until it is answered.
                   Answer(no)
                   q.BtnEdit.PerformClick()
                   ' The loaded grid and customer must match what was typed before saving: the
                   ' code, the quantity 4 and C001.
                   Assert.Equal("S2QT", q.KtFlex1.TextMatrix(1, 1))
                   Assert.Equal(4.0, Val(q.KtFlex1.TextMatrix(1, 3)))
                   Assert.Equal("C001", q.TxtCrCode.Text)
                   Close()
               End Sub)
    End Sub

    ''' <summary>A sales bill of qty of product code at rate to C001, saved through the program's ClassBillingFn as Billing saves it; its number.</summary>
    Private Shared Function Bill(code As String, qty As Double, rate As Double) As String
        ' Billtype 0 saves a sales bill. Total and net are qty times rate (3 at 10 gives 30), and
        ' the order lines go in as a DataSet XML table with one row.
        Dim b As New ClassBilling With {.Billtype = 0, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = qty * rate, .Netamt = qty * rate, .BillDate = m_Date,
                                        .Orddet = "<NewDataSet><Table><TRD_PC>" & code & "</TRD_PC><TRD_QTY>" & qty & "</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>" & rate & "</TRD_SRT></Table></NewDataSet>",
                                        .Paydet = "<NewDataSet><Table><PAY_COD>C001</PAY_COD><PAY_RATE>" & qty * rate & "</PAY_RATE><PAY_QTY>1</PAY_QTY><PAY_AMT>" & qty * rate & "</PAY_AMT></Table></NewDataSet>",
                                        .Offerdet = "", .AddLessDet = ""}
        Dim msg As String = ""
        ' UpdateOFFERBill fills Billno on success; an empty Billno fails the test with the message
        ' it returned.
        Call New ClassBillingFn().UpdateOFFERBill(b, msg)
        Assert.True(b.Billno <> "", msg)
        Return b.Billno
    End Function

    <Fact>
    Public Sub A_sales_return_of_a_bill_is_saved_and_brings_the_stock_back()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2RT", 10, 20)
                   Dim no = Bill("S2RT", 3, 10)
                   ' Stock is read after the bill has taken its 3 pieces, so the return of 1 is
                   ' measured from there.
                   Dim before = Stock("S2RT")
                   Dim c = Screens.OpenFrom(Of CreditNote)(m.SalesReturnToolStripMenuItem)
                   TypeIn(c.TxtCrCode, "C001")
                   c.TxtRc.Text = "R01"
                   c.txtorderno.Text = no
                   ' The bill number in txtorderno tells the return screen which bill to load; its
                   ' line appears in the grid.
                   c.BtnSrt.PerformClick()
                   Assert.Equal("S2RT", c.KtFlex1.TextMatrix(1, 1))
                   ' Only 1 of the 3 billed pieces is returned, so the return is worth 10.
                   Steps.Cell(c.KtFlex1, 1, 3, "1")
                   Assert.Equal(10.0, Val(c.LblNet.Text))
                   Ui.CloseModalForms = True
                   Try
                       c.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Assert.Equal(before + 1, Stock("S2RT"))
                   Assert.Equal("10", Screens.Scalar("select h.sh_amt from srethead h join sretdet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2RT' order by h.sh_id desc"))
                   Close()
               End Sub)
    End Sub

    ''' <summary>A branch transfer of qty of product code at rate from HO to the tests' branch S2B, saved as Billing's transfer mode saves it; its number.</summary>
    Private Shared Function Transfer(code As String, qty As Double, rate As Double) As String
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' The target branch is inserted once; later runs find it and skip the insert.
        Assert.True(Srv.fbUPDAquery(m_Constring, "insert into brmas (br_cod, br_nm, br_prefix) select 'S2B', 'S2 BRANCH', 'S2' where not exists (select 1 from brmas where br_cod = 'S2B')", "", ""))
        ' Billtype 1 saves the document as a transfer, with the branch as the party and no payment
        ' rows.
        Dim b As New ClassBilling With {.Billtype = 1, .Brcod = "HO", .Crcode = "S2B", .Cuname = "S2 BRANCH", .Rc = "R01", .Tot = qty * rate, .Netamt = qty * rate, .BillDate = m_Date,
                                        .Orddet = "<NewDataSet><Table><TRD_PC>" & code & "</TRD_PC><TRD_QTY>" & qty & "</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>" & rate & "</TRD_SRT></Table></NewDataSet>",
                                        .Paydet = "", .Offerdet = "", .AddLessDet = ""}
        Dim msg As String = ""
        Call New ClassBillingFn().UpdateOFFERBill(b, msg)
        Assert.True(b.Billno <> "", msg)
        Return b.Billno
    End Function

    <Fact>
    Public Sub A_transfer_is_cancelled_and_its_stock_comes_back()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2TC", 8, 30)
                   Dim before = Stock("S2TC")
                   Dim no = Transfer("S2TC", 5, 8)
                   ' The transfer takes its 5 pieces from HO at once, and the cancel must give
                   ' exactly these back.
                   Assert.Equal(before - 5, Stock("S2TC"))
                   Dim f = Screens.OpenFrom(Of Tfrcancel)(m.TransferCancelToolStripMenuItem)
                   ' TypeIn returns False when the screen accepts the number and True when it
                   ' refuses it, as the unknown number in the copy test shows.
                   Assert.False(TypeIn(f.TxtBillno, no))
                   Assert.Equal("S2B S2 BRANCH", f.LblParty.Text)
                   ' AnswerYes makes the UI helper confirm the cancel's question; Finally resets
                   ' it so later prompts are not confirmed too.
                   Ui.AnswerYes = True
                   Try
                       f.BtnCancelOk.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal("Transfer Cancelled", Ui.LastMessage())
                   Assert.Equal(before, Stock("S2TC"))
                   ' coalesce turns the case of no S2B stock row into 0, so the check holds
                   ' whether the transfer left a zero row or none.
                   Assert.Equal("0", Screens.Scalar("select coalesce(sum(st_qty), 0) from stomas where st_cod = 'S2TC' and st_brcod = 'S2B'"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_transfer_copy_is_shown_and_an_unknown_number_is_refused()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2TP", 9, 30)
                   Dim no = Transfer("S2TP", 2, 9)
                   Dim f = Screens.OpenFrom(Of Tfrcopy)(m.TransferCopyToolStripMenuItem)
                   ' An unknown number is refused with a message, and the box then accepts a known
                   ' number.
                   Assert.True(TypeIn(f.TxtBillno, "S2NONE"))
                   Assert.Equal("Transfer not found", Ui.LastMessage())
                   Assert.False(TypeIn(f.TxtBillno, no))
                   ' The copy shows the transfer's amount: 2 pieces at 9 give 18.
                   Assert.Equal(18.0, Val(f.LblAmt.Text))
                   f.BtnPrint.PerformClick()
                   ' Print is checked only as far as the report viewer opening.
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_member_redeems_points()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The member is inserted once, but the points row is inserted on every run, so
                   ' the balance grows by 100 each time and is read from the table rather than
                   ' assumed.
                   For Each s In {"insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_inactive) select 'S2L1', 'S2 MEMBER', '9000000216', 0 where not exists (select 1 from loyaltymas where lm_cod = 'S2L1')",
                                  "insert into points (p_lmcod, p_dt, p_billno, p_brcod, p_pointamt, p_trn) values ('S2L1', now() - interval '1 day', 'S2EARN', 'HO', 100, 1)"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   ' A balance is the sum of each row's points times its p_trn, so the sign of
                   ' p_trn decides whether a row adds or takes away.
                   Dim before = CDbl(Screens.Scalar("select sum(p_pointamt * p_trn) from points where p_lmcod = 'S2L1'"))
                   Dim f = Screens.OpenFrom(Of Redeem)(m.RedeemPointToolStripMenuItem)
                   ' The mobile number finds the member, and the screen then shows the name and
                   ' the same balance as the sum above.
                   Assert.False(TypeIn(f.TxtMobile, "9000000216"))
                   Assert.Equal("S2 MEMBER", f.LblName.Text)
                   Assert.Equal(before, Val(f.LblBalance.Text))
                   f.TxtRc.Text = "R01"
                   f.TxtAmt.Text = "40"
                   f.BtnSave.PerformClick()
                   Assert.Equal("Redeem No. " & f.LblRedeemNo.Text, Ui.LastMessage())
                   ' Redeeming 40 must lower that sum by exactly 40.
                   Assert.Equal(before - 40, CDbl(Screens.Scalar("select sum(p_pointamt * p_trn) from points where p_lmcod = 'S2L1'")))
                   ' The redeem number shown on the screen must also be known to ClassBillingFn as
                   ' an adjustment of 40 at HO.
                   Assert.Equal(40.0, New ClassBillingFn().GET_REDEEMEDFORADJUST(f.LblRedeemNo.Text, "HO", 1))
                   Close()
               End Sub)
    End Sub

    ''' <summary>Lists the documents of today on the copy screen f (EINV or ECRN) and returns the grid's rows.</summary>
    Private Shared Function Listed(f As Form) As DataTable
        ' Find searches child containers too, so the button is found wherever it is nested; the
        ' grid is then looked up among the form's direct controls only.
        CType(f.Controls.Find("BtnShow", True)(0), Button).PerformClick()
        ' The grid's DataSource is taken to be a DataTable, so rows can be searched with Select.
        Return CType(CType(f.Controls("DgvBills"), DataGridView).DataSource, DataTable)
    End Function

    <Fact>
    Public Sub An_e_invoice_copy_lists_and_shows_an_e_invoiced_bill()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2EI", 12, 20)
                   Dim no = Bill("S2EI", 2, 12)
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The IRN carries the bill number, so it is unique to this bill and the listing
                   ' can be matched to it.
                   Srv.UPDATEEINVOICEKSA(no, Format(m_Date, "yyyy-MM-dd"), "S2IRN" & no, "QR", "S2ACK" & no, m_Date, "", 0, "", "", m_Constring)
                   Dim f = Screens.OpenFrom(Of EINV)(m.EinvCopy)
                   Dim t = Listed(f)
                   ' Single fails the test if the bill is listed not once but never or twice.
                   Dim row = t.Select("sh_no = '" & no & "'").Single()
                   Assert.Equal("S2IRN" & no, CStr(row("ei_irn")))
                   ' The grid row is chosen by the row's index in the DataTable, which matches
                   ' while the grid shows the table unsorted; Print then works on the current row.
                   f.DgvBills.CurrentCell = f.DgvBills.Rows(t.Rows.IndexOf(row)).Cells(0)
                   f.BtnPrint.PerformClick()
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_e_creditnote_copy_lists_an_e_invoiced_sales_return()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2EC", 7, 20)
                   ' This return is saved through UpdateSalesreturn, with the date of the bill it
                   ' refers to.
                   Dim r As New ClassBilling With {.Billtype = 2, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = 7, .Netamt = 7, .BillDate = m_Date, .Refdt = Format(m_Date, "yyyy-MM-dd"),
                                                   .Orddet = "<NewDataSet><Table><TRD_PC>S2EC</TRD_PC><TRD_QTY>1</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>7</TRD_SRT></Table></NewDataSet>"}
                   Dim msg As String = ""
                   Call New ClassBillingFn().UpdateSalesreturn(r, msg)
                   Assert.True(r.Billno <> "", msg)
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   Srv.UPDATEEINVOICEKSA(r.Billno, Format(m_Date, "yyyy-MM-dd"), "S2CRN" & r.Billno, "QR", "S2ACK", m_Date, "", 0, "", "", m_Constring)
                   Dim f = Screens.OpenFrom(Of ECRN)(m.Ecrncopy)
                   ' The listing must hold one row with this return's IRN; Single fails on none or
                   ' several.
                   Assert.Equal("S2CRN" & r.Billno, CStr(Listed(f).Select("ei_irn = 'S2CRN" & r.Billno & "'").Single()("ei_irn")))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DC_to_invoice_shows_the_product_typed_into_its_grid_and_totals_the_line()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2DJ", 11, 20)
                   Dim f = Screens.OpenFrom(Of DCtoInv)(m.DCToInvoiceToolStripMenuItem)
                   f.TxtCrCode.Text = "C001"
                   ' Typing a code fills the name in column 2, and quantity 3 at 11 gives 33;
                   ' nothing is saved.
                   Steps.Cell(f.KtFlex1, 1, 1, "S2DJ")
                   Assert.StartsWith("ITEM S2DJ", f.KtFlex1.TextMatrix(1, 2))
                   Steps.Cell(f.KtFlex1, 1, 3, "3")
                   Assert.Equal(33.0, Val(f.LblNet.Text))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_delivery_note_is_invoiced_through_DC_to_invoice()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2DI", 11, 20)
                   ' UpdateOFFERBill with Billtype 2 here saves a delivery note, which the DC to
                   ' invoice screen then lists as pending for C001.
                   Dim dc As New ClassBilling With {.Billtype = 2, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = 22, .Netamt = 22, .BillDate = m_Date,
                                                    .Orddet = "<NewDataSet><Table><TRD_PC>S2DI</TRD_PC><TRD_QTY>2</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>11</TRD_SRT></Table></NewDataSet>",
                                                    .Paydet = "", .Offerdet = "", .AddLessDet = ""}
                   Dim msg As String = ""
                   Call New ClassBillingFn().UpdateOFFERBill(dc, msg)
                   Assert.True(dc.Billno <> "", msg)
                   Dim f = Screens.OpenFrom(Of DCtoInv)(m.DCToInvoiceToolStripMenuItem)
                   TypeIn(f.TxtCrCode, "C001")
                   TypeIn(f.TxtRc, "R01")
                   ' The customer button loads that customer's pending notes into DgvPend.
                   Click(f.CmdCust)
                   Dim pend = CType(f.DgvPend.DataSource, DataTable)
                   ' A click on the note's row ticks it.
                   ClickCell(f.DgvPend, pend.Rows.IndexOf(pend.Select("DCNo = '" & dc.Billno & "'").Single()), 0)
                   ' Leaving the pending panel brings the ticked note's line into the bill grid: 2
                   ' at 11 gives 22.
                   f.BtnPexit.PerformClick()
                   Assert.Equal("S2DI", f.KtFlex1.TextMatrix(1, 1))
                   Assert.Equal(22.0, Val(f.LblNet.Text))
                   Ui.CloseModalForms = True
                   Try
                       f.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   ' Invoicing sets the note's sh_conflg to 1, so the same note cannot be invoiced
                   ' twice.
                   Assert.Equal("1", Screens.Scalar("select sh_conflg from dcsalhead where sh_no = '" & dc.Billno & "' and sh_brcod = 'HO'"))
                   Assert.Equal("22", Screens.Scalar("select h.sh_amt from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2DI' order by h.sh_id desc"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_offer_on_a_product_is_applied_to_a_POS_bill()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2OF", 50, 40)
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The offers go through m_InvConstring, a different connection from the rest of
                   ' the test data. The offer gives 10 percent off from yesterday to tomorrow, so
                   ' it is in force today, and both rows are inserted once only.
                   For Each s In {"insert into offermas (om_name, om_typ, om_ptyp, om_pmcod, om_qty, om_amt, om_dis, om_dtf, om_dtt) select 'S2 OFFER', 1, 0, '', 0, 0, 10, current_date - 1, current_date + 1 where not exists (select 1 from offermas where om_name = 'S2 OFFER')",
                                  "insert into offerlink (ol_omid, ol_typ, ol_code, ol_name) select om_id, 0, 'S2OF', 'ITEM S2OF' from offermas where om_name = 'S2 OFFER' and not exists (select 1 from offerlink where ol_code = 'S2OF')"}
                       Assert.True(Srv.fbUPDAquery(m_InvConstring, s, "", ""), s)
                   Next
                   Dim p = Screens.OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   p.TxtRc.Text = "R01"
                   TypeIn(p.TxtPc, "S2OF")
                   p.BtnPayCash.PerformClick()
                   ' The net is read after Pay Cash and shows the offer: 50 less 10 percent is 45.
                   Assert.Equal(45.0, Val(p.Lblnet.Text))
                   p.TxtCashPaid2.Text = "45"
                   Ui.CloseModalForms = True
                   Try
                       p.BtnCashOk2.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Dim bill = Steps.Q("select h.sh_id, d.sd_disper from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2OF' order by h.sh_id desc").Rows(0)
                   Assert.Equal(10.0, CDbl(bill("sd_disper")))
                   ' The bill also records which offer it took, by name, in saloffer.
                   Assert.Equal("S2 OFFER", Screens.Scalar("select so_name from saloffer where so_shid = " & bill("sh_id").ToString()))
                   Close()
               End Sub)
    End Sub

    ''' <summary>Opens Billing from its menu for salesman R01 and customer cus, and types the lines
    ''' (code, qty) into its grid.</summary>
    Private Shared Function BillingOf(m As Mainform, cus As String, ParamArray lines() As Object) As Billing
        m.BillingToolStripMenuItem.PerformClick()
        Dim b = m.MdiChildren.OfType(Of Billing)().Last()
        b.TxtRc.Text = "R01"
        TypeIn(b.TxtCrCode, cus)
        ' lines alternates code and quantity, so the loop steps by 2 and row i \ 2 + 1 takes each
        ' pair: ("S2BA", 2, "S2BB", 5) fills row 1 with S2BA and 2, and row 2 with S2BB and 5.
        For i = 0 To lines.Length - 1 Step 2
            Steps.Cell(b.KtFlex1, i \ 2 + 1, 1, CStr(lines(i)))
            Steps.Cell(b.KtFlex1, i \ 2 + 1, 3, CStr(lines(i + 1)))
        Next
        Return b
    End Function

    <Fact>
    Public Sub A_Billing_cash_bill_of_two_products_takes_their_stock_and_posts_the_cash()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2BA", 10, 30)
                   Product("S2BB", 4, 30)
                   Dim a = Stock("S2BA"), bb = Stock("S2BB")
                   Dim b = BillingOf(m, "CASH", "S2BA", 2, "S2BB", 5)
                   ' Two at 10 plus five at 4 gives 40.
                   Assert.Equal(40.0, Val(b.LblNet.Text))
                   ' The print box is cleared, so saving does not also print.
                   b.ChkPrint.Checked = False
                   Ui.CloseModalForms = True
                   Try
                       b.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Assert.Equal(a - 2, Stock("S2BA"))
                   Assert.Equal(bb - 5, Stock("S2BB"))
                   ' The newest bill holding S2BB is the one just saved, since both products are
                   ' on it.
                   Dim no = Screens.Scalar("select h.sh_no from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2BB' order by h.sh_id desc")
                   ' The CASH entry (le_tc 1) and the sales account entry (le_tc 2) must both
                   ' carry the whole 40.
                   Assert.Equal("40", Screens.Scalar("select le_amt from ledger where le_vtyp = '02' and le_rn = '" & no & "' and le_cod = 'CASH' and le_tc = '1'"))
                   Assert.Equal("40", Screens.Scalar("select le_amt from ledger where le_vtyp = '02' and le_rn = '" & no & "' and le_cod = 'S2SALES' and le_tc = '2'"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_offer_on_a_product_is_listed_once_on_a_Billing_bill()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2BO", 20, 30)
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' This offer gives an amount of 5 rather than a percentage, and is valid from
                   ' yesterday to tomorrow.
                   For Each s In {"insert into offermas (om_name, om_typ, om_ptyp, om_pmcod, om_qty, om_amt, om_dis, om_dtf, om_dtt) select 'S2 BOFFER', 0, 0, '', 0, 5, 0, current_date - 1, current_date + 1 where not exists (select 1 from offermas where om_name = 'S2 BOFFER')",
                                  "insert into offerlink (ol_omid, ol_typ, ol_code, ol_name) select om_id, 0, 'S2BO', 'ITEM S2BO' from offermas where om_name = 'S2 BOFFER' and not exists (select 1 from offerlink where ol_code = 'S2BO')"}
                       Assert.True(Srv.fbUPDAquery(m_InvConstring, s, "", ""), s)
                   Next
                   Dim b = BillingOf(m, "C001", "S2BO", 3)
                   Dim offers = CType(b.DgvOffer.DataSource, DataTable)
                   ' Three pieces of the product still list the offer once, with its amount of 5.
                   Assert.Equal(1, offers.Rows.Count)
                   Assert.Equal("S2 BOFFER", CStr(offers.Rows(0)("om_name")))
                   Assert.Equal(5.0, Val(offers.Rows(0)("Amount")))
                   Close()
               End Sub)
    End Sub

    ''' <summary>Opens POS Billing on an open counter and scans one piece of code.</summary>
    Private Shared Function PosOf(m As Mainform, code As String) As POSNEW
        ' Each call opens a counter first, so the POS bill has an open counter to go to.
        Dim c As New CounterOpen()
        c.Show()
        c.TxtOpb.Text = "100"
        c.BtnOpen.PerformClick()
        Ui.Until(Function() c.IsDisposed)
        Dim p = Screens.OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
        p.TxtRc.Text = "R01"
        TypeIn(p.TxtPc, code)
        Return p
    End Function

    <Fact>
    Public Sub A_POS_credit_sale_is_saved_to_its_customer_and_debits_him()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2PC", 25, 30)
                   Dim p = PosOf(m, "S2PC")
                   Assert.Equal(25.0, Val(p.Lblnet.Text))
                   p.BtnPayOther.PerformClick()
                   p.BtnCredit.PerformClick()
                   TypeIn(p.TxtCreditCode, "C001")
                   ' Moving focus to the amount box fills it with the bill's net of 25.
                   p.TxtCreditAmt.Focus()
                   Assert.Equal(25.0, Val(p.TxtCreditAmt.Text))
                   ' The credit is confirmed first, and then the bill is saved with the cash OK
                   ' button.
                   p.BtnCreditOk.PerformClick()
                   Ui.CloseModalForms = True
                   Try
                       p.BtnCashOk.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Dim bill = Steps.Q("select h.sh_no, h.sh_cucod, h.sh_cramt from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2PC' order by h.sh_id desc").Rows(0)
                   Assert.Equal("C001", CStr(bill("sh_cucod")))
                   Assert.Equal(25.0, CDbl(bill("sh_cramt")))
                   ' The customer's ledger entry (le_tc 1) carries the whole 25, the amount the
                   ' customer now owes.
                   Assert.Equal("25", Screens.Scalar("select le_amt from ledger where le_vtyp = '02' and le_rn = '" & CStr(bill("sh_no")) & "' and le_cod = 'C001' and le_tc = '1'"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_POS_card_sale_is_saved_with_its_card_payment()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2PD", 30, 30)
                   Dim p = PosOf(m, "S2PD")
                   p.BtnPayCard.PerformClick()
                   Ui.CloseModalForms = True
                   Try
                       ' The card payment takes the bill's whole net without an amount being
                       ' typed.
                       p.BtnCardOk.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Dim no = Screens.Scalar("select h.sh_no from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'S2PD' order by h.sh_id desc")
                   ' The card payment is kept in credit under code C for this bill and posted to
                   ' ledger account C for the full 30.
                   Assert.Equal("30", Screens.Scalar("select c.cr_amt from credit c join salhead h on h.sh_id = c.cr_shid where h.sh_no = '" & no & "' and h.sh_brcod = 'HO' and c.cr_cod = 'C'"))
                   Assert.Equal("30", Screens.Scalar("select le_amt from ledger where le_vtyp = '02' and le_rn = '" & no & "' and le_cod = 'C' and le_tc = '1'"))
                   Close()
               End Sub)
    End Sub

    ''' <summary>A bill of one code at 10 to a customer (C001 unless given) with the given order number, name and mobile, on credit, saved as Billing saves it.</summary>
    Private Shared Function BillFor(code As String, orderno As String, name As String, mobile As String, Optional party As String = "C001") As String
        ' Cuid is looked up from the account master by the party code, so the bill carries the
        ' party's id as well as its code, name and mobile.
        Dim b As New ClassBilling With {.Billtype = 0, .Brcod = "HO", .Crcode = party, .Cuid = Val(Screens.Scalar("select ac_id from acmas where ac_cod = '" & party & "'")), .Cuname = name, .MobileNo = mobile, .Orderno = orderno, .Rc = "R01", .Tot = 10, .Netamt = 10, .BillDate = m_Date,
                                        .Orddet = "<NewDataSet><Table><TRD_PC>" & code & "</TRD_PC><TRD_QTY>1</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>10</TRD_SRT></Table></NewDataSet>",
                                        .Paydet = "<NewDataSet><Table><PAY_COD>" & party & "</PAY_COD><PAY_RATE>10</PAY_RATE><PAY_QTY>1</PAY_QTY><PAY_AMT>10</PAY_AMT></Table></NewDataSet>",
                                        .Offerdet = "", .AddLessDet = ""}
        Dim msg As String = ""
        Call New ClassBillingFn().UpdateOFFERBill(b, msg)
        Assert.True(b.Billno <> "", msg)
        Return b.Billno
    End Function

    <Fact>
    Public Sub A_quotation_is_cancelled_from_its_cancel_panel()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2QC", 15, 10)
                   ' No Billtype is set, and UpdateQUOTE saves a quotation of 2 at 15, which makes
                   ' 30.
                   Dim b As New ClassBilling With {.Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = 30, .Netamt = 30, .BillDate = m_Date,
                                                   .Orddet = "<NewDataSet><Table><TRD_PC>S2QC</TRD_PC><TRD_QTY>2</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>15</TRD_SRT></Table></NewDataSet>", .AddLessDet = ""}
                   Dim msg As String = ""
                   Call New ClassBillingFn().UpdateQUOTE(b, msg)
                   Assert.True(b.Billno <> "", msg)
                   Dim q = Screens.OpenFrom(Of QUOTE)(m.QuotationToolStripMenuItem)
                   q.BtnCancel.PerformClick()
                   q.Txtcancbrcod.Text = "HO"
                   ' The cancel panel takes the branch and then the quotation number, which the
                   ' panel must accept.
                   Assert.False(TypeIn(q.TxtLno, b.Billno))
                   q.txtUserID.Text = "ADMIN"
                   Ui.AnswerYes = True
                   Try
                       q.BtnCancelOk.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal("Quotation Cancelled", Ui.LastMessage())
                   ' A cancelled quotation keeps its row, with flag C.
                   Assert.Equal("C", Screens.Scalar("select sh_flg from quothead where sh_no = '" & b.Billno & "' and sh_brcod = 'HO'"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_sales_return_is_cancelled_and_its_stock_leaves_again()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2RC", 8, 20)
                   ' A sales return of 2 at 8, worth 16, brings 2 pieces into stock; its cancel is
                   ' expected to take them out again.
                   Dim r As New ClassBilling With {.Billtype = 1, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = 16, .Netamt = 16, .BillDate = m_Date, .Refdt = Format(m_Date, "yyyy-MM-dd"),
                                                   .Orddet = "<NewDataSet><Table><TRD_PC>S2RC</TRD_PC><TRD_QTY>2</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>8</TRD_SRT></Table></NewDataSet>"}
                   Dim msg As String = ""
                   Call New ClassBillingFn().UpdateSalesreturn(r, msg)
                   Assert.True(r.Billno <> "", msg)
                   Dim before = Stock("S2RC")
                   Dim c = Screens.OpenFrom(Of CreditNote)(m.SalesReturnToolStripMenuItem)
                   c.BtnCancel.PerformClick()
                   c.Txtcancbrcod.Text = "HO"
                   Assert.False(TypeIn(c.TxtLno, r.Billno))
                   ' The panel shows the return's amount, 16, before the cancel is confirmed.
                   Assert.Equal(16.0, Val(c.LblCancelAmt.Text))
                   c.txtUserID.Text = "ADMIN"
                   Ui.AnswerYes = True
                   Try
                       c.BtnCancelOk.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal("Sales Return Cancelled", Ui.LastMessage())
                   ' Stock is read after the return was saved, so the cancel must lower it by the
                   ' return's 2 pieces.
                   Assert.Equal(before - 2, Stock("S2RC"))
                   Assert.Equal("C", Screens.Scalar("select sh_flg from srethead where sh_no = '" & r.Billno & "' and sh_brcod = 'HO'"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Billing_warns_of_a_billed_order_number_and_finds_a_customer_by_mobile()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2LP", 10, 20)
                   ' The bill carries order number S2ORD7 and a walk-in name and mobile, and these
                   ' are then looked up from Billing.
                   Dim no = BillFor("S2LP", "S2ORD7", "S2 WALKIN", "5550172")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' C001's address gets a phone number different from the walk-in's, so each
                   ' mobile leads to a different result.
                   Dim s = "update acaddress set ad_ph = '5550171' where ad_acid = (select ac_id from acmas where ac_cod = 'C001')"
                   Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   m.BillingToolStripMenuItem.PerformClick()
                   Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                   TypeIn(b.txtorderno, "S2ORD7")
                   ' An order number already on a bill brings a warning that names that bill.
                   Assert.Equal("This order is billed under invoice No. " & no, Ui.LastMessage())
                   TypeIn(b.TxtMob, "5550171")
                   ' A mobile on an account's address fills in the account's code.
                   Assert.Equal("C001", b.TxtCrCode.Text)
                   TypeIn(b.TxtMob, "5550172")
                   ' A mobile known only from a walk-in bill fills in that bill's name.
                   Assert.Equal("S2 WALKIN", b.LblCrcode.Text)
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Billing_shows_a_products_sales_movement_and_the_customers_outstanding_bills()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2MV", 10, 20)
                   ' A customer of its own makes the movement and outstanding lists hold this
                   ' test's bill alone among its bills.
                   Steps.Account("S2MVC", "S2 MOVEMENT CUSTOMER", "SD")
                   Dim no = BillFor("S2MV", "", "", "", "S2MVC")
                   m.BillingToolStripMenuItem.PerformClick()
                   Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                   TypeIn(b.TxtCrCode, "S2MVC")
                   b.BtnMovement.PerformClick()
                   b.TxtMpc.Text = "S2MV"
                   b.TxtMparty.Text = "S2MVC"
                   b.BtnGet.Focus()
                   b.BtnGet.PerformClick()
                   Dim mv = CType(Screens.GridSource(b), DataTable)
                   ' The movement grid must show the bill with a quantity of 1.
                   Assert.Equal(1.0, CDbl(mv.Select("GrnNo = '" & no & "'").Single()("Qty")))
                   ' BtnOut opens the outstanding bills screen and does not return while it is
                   ' open, so the timer, started before the click, reads its grid and closes it.
                   Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
                   Dim bills As DataTable = Nothing
                   AddHandler t.Tick, Sub()
                                          Dim o = Ui.Open(Of BillOut)()
                                          ' Ticks wait until the screen exists and is visible
                                          ' before reading its grid.
                                          If o Is Nothing OrElse Not o.Visible Then Exit Sub
                                          t.Stop()
                                          bills = CType(Screens.GridSource(o), DataTable)
                                          o.Close()
                                      End Sub
                   ' The movement panel is closed before the outstanding bills are asked for.
                   b.BtnPnlTrnexit.PerformClick()
                   t.Start()
                   b.BtnOut.PerformClick()
                   ' bills stays Nothing if the outstanding screen never showed, and this assert
                   ' catches that.
                   Assert.NotNull(bills)
                   Assert.Single(bills.Select("Billno = '" & no & "'"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub POS_pays_out_a_sales_return_once()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2SP", 6, 20)
                   ' A return of 2 at 6 makes 12 payable to the customer.
                   Dim r As New ClassBilling With {.Billtype = 1, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = 12, .Netamt = 12, .BillDate = m_Date, .Refdt = Format(m_Date, "yyyy-MM-dd"),
                                                   .Orddet = "<NewDataSet><Table><TRD_PC>S2SP</TRD_PC><TRD_QTY>2</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>6</TRD_SRT></Table></NewDataSet>"}
                   Dim msg As String = ""
                   Call New ClassBillingFn().UpdateSalesreturn(r, msg)
                   Assert.True(r.Billno <> "", msg)
                   Dim p = Screens.OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   p.CmdSrpay.PerformClick()
                   ' The scanned card carries four characters before the return's number.
                   TypeIn(p.TxtSrpaycardno, "SRN-" & r.Billno)
                   ' The amount payable for the return is kept in the box's Tag: 12 before any
                   ' payment.
                   Assert.Equal(12.0, Val(p.TxtSrpaycardno.Tag))
                   ' The payment is saved before its slip goes to the printer, which a test machine may lack.
                   Try
                       ' Only a missing printer is caught, and by then the payment has been
                       ' written.
                       p.CmdSrpayPrint.PerformClick()
                   Catch ex As Drawing.Printing.InvalidPrinterException
                   End Try
                   ' The payout is saved in billpay under code SR and the return's number.
                   Assert.Equal("12", Screens.Scalar("select sum(bp_amt) from billpay where bp_cod = 'SR' and bp_no = '" & r.Billno & "'"))
                   p.CmdSrpay.PerformClick()
                   TypeIn(p.TxtSrpaycardno, "SRN-" & r.Billno)
                   ' The same return scanned again shows 0 payable, so it cannot be paid out
                   ' twice.
                   Assert.Equal(0.0, Val(p.TxtSrpaycardno.Tag))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_bill_copy_keeps_its_QR_image_when_the_setting_asks_for_one()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2QR", 10, 20)
                   Dim no = BillFor("S2QR", "", "", "")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The QR setting is saved first and put back in Finally, so later tests see the
                   ' setting as it was, even when this one fails.
                   Dim was = Screens.Scalar("select coalesce(sy_qrcode, 0) from sysc")
                   Assert.True(Srv.fbUPDAquery(m_Constring, "update sysc set sy_qrcode = 1", "", ""))
                   Try
                       m.BillingToolStripMenuItem.PerformClick()
                       Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                       b.BtnCopy.PerformClick()
                       b.TxtCopybranch.Text = "HO"
                       b.TxtCno.Text = no
                       ' The first copy type is taken; the copy is expected to store one non-empty
                       ' QR image for the bill.
                       b.CmbCtyp.SelectedIndex = 0
                       b.BtnCopyOk.PerformClick()
                       Assert.Equal("1", Screens.Scalar("select count(*) from qrimage where billno = '" & no & "' and length(img) > 0"))
                   Finally
                       Assert.True(Srv.fbUPDAquery(m_Constring, "update sysc set sy_qrcode = " & was, "", ""))
                   End Try
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Billing_recalls_an_indent_and_shows_the_rates_the_customer_was_billed_at()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2CR", 10, 20)
                   Dim no = BillFor("S2CR", "", "", "")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The indent number is fixed, so earlier runs' rows are deleted first, detail
                   ' before head, and the indent is then made again with 5 of the product.
                   For Each s In {"delete from brindentdet where bi_vno = 9402 and bi_brcod = 'HO'", "delete from brindent where bi_vno = 9402 and bi_brcod = 'HO'",
                                  "insert into brindent (bi_vno, bi_brcod, bi_dt, bi_flg) values (9402, 'HO', current_date, 'A')",
                                  "insert into brindentdet (bi_vno, bi_brcod, bi_sno, bi_pmcod, bi_qty) values (9402, 'HO', 1, 'S2CR', 5)"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   m.BillingToolStripMenuItem.PerformClick()
                   Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                   TypeIn(b.TxtCrCode, "C001")
                   ' The timer is set before the Indent button, whose InputBox asks for the indent
                   ' number.
                   Answer("9402")
                   b.BtnIndent.PerformClick()
                   Assert.Equal("S2CR", b.KtFlex1.get_TextMatrix(1, 1))
                   ' The recalled indent fills the grid with the product and its quantity of 5.
                   Assert.Equal(5.0, Val(b.KtFlex1.get_TextMatrix(1, 3)))
                   ' F5 on the line shows the rates the customer was billed the product at.
                   b.KtFlex1.Row = 1
                   Dim g = b.KtFlex1.Controls.OfType(Of DataGridView)().First()
                   ' F5 is sent to the DataGridView inside the grid control, with row 1 selected.
                   Key(g, Keys.F5)
                   Dim r = CType(b.DgvRate.DataSource, DataTable).Select("BillNo = '" & no & "'").Single()
                   ' The rate list shows the earlier bill, at its rate of 10.
                   Assert.Equal(10.0, Val(CStr(r("Rate"))))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_held_bill_comes_back_with_its_lines_on_the_quotation_request_for_proposal_bill_edit_and_DC_to_invoice()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S2HB", 15, 20)
                   Dim q = Screens.OpenFrom(Of QUOTE)(m.QuotationToolStripMenuItem)
                   TypeIn(q.TxtRc, "R01")
                   TypeIn(q.TxtCrCode, "C001")
                   Steps.Cell(q.KtFlex1, 1, 1, "S2HB")
                   Steps.Cell(q.KtFlex1, 1, 3, "2")
                   ' Hold saves the typed lines through the save button, and Recall brings them
                   ' back through the given button and hold list; 2 at 15 gives 30.
                   Recall(q.BtnUpdate, q.ListHold, Hold(q.Btnsave))
                   Assert.Equal("S2HB", q.KtFlex1.TextMatrix(1, 1))
                   Assert.Equal(30.0, Val(q.LblNet.Text))
                   ' Each screen is closed before the next opens, so only its own held lines are
                   ' recalled.
                   Close()
                   Dim r = Screens.OpenFrom(Of RFP)(m.ReToolStripMenuItem)
                   r.TxtRc.Text = "R01"
                   Steps.Cell(r.KtFlex1, 1, 1, "S2HB")
                   Steps.Cell(r.KtFlex1, 1, 3, "4")
                   Recall(r.BtnUpdate, r.ListHold, Hold(r.Btnsave))
                   Assert.Equal("S2HB", r.KtFlex1.get_TextMatrix(1, 1))
                   ' Four at 15 gives 60.
                   Assert.Equal(60.0, Val(r.LblNet.Text))
                   Close()
                   Dim d = Screens.OpenFrom(Of DCtoInv)(m.DCToInvoiceToolStripMenuItem)
                   d.TxtCrCode.Text = "C001"
                   Steps.Cell(d.KtFlex1, 1, 1, "S2HB")
                   Steps.Cell(d.KtFlex1, 1, 3, "3")
                   Recall(d.BtnRecall, d.ListHold, Hold(d.Btnsave))
                   Assert.Equal("S2HB", d.KtFlex1.TextMatrix(1, 1))
                   ' Three at 15 gives 45.
                   Assert.Equal(45.0, Val(d.LblNet.Text))
                   Close()
                   Dim b = Screens.OpenFrom(Of BillEdit)(m.BillEditToolStripMenuItem)
                   b.TxtCrCode.Text = "C001"
                   Steps.Cell(b.KtFlex1, 1, 1, "S2HB")
                   Steps.Cell(b.KtFlex1, 1, 3, "5")
                   Recall(b.BtnRecall, b.ListHold, Hold(b.Btnsave))
                   Assert.Equal("S2HB", b.KtFlex1.TextMatrix(1, 1))
                   ' Five at 15 gives 75.
                   Assert.Equal(75.0, Val(b.LblNet.Text))
                   Close()
               End Sub)
    End Sub
End Class
