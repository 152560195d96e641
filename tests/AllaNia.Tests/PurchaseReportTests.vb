Imports allaNia

''' <summary>Purchase order, adhoc and purchase registers over rows the test writes through the program's client.</summary>
Public Class PurchaseReportTests
    ''' <summary>
    ''' Every statement the tests send goes through this helper. When no connection string is held
    ''' yet, it first opens and closes the login form inside Ui.Run. It then points a DBService at
    ''' m_URL and sends the whole text in one fbUPDAquery call, so a batch of statements joined by
    ''' semicolons travels together.
    ''' </summary>
    Private Shared Sub Sql(s As String)
        If String.IsNullOrEmpty(m_Constring) Then Ui.Run(Sub() Ui.OpenLogin().Close())
        Dim Srv As New DBService.DBService
        Srv.Url = m_URL
        ' A False result fails the test right here, with the SQL text as the failure message, so a
        ' broken setup stops the test before any form opens.
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    <Fact>
    Public Sub Pending_purchase_order_lists_the_pending_order_lines()
        ' Deletes run detail first, then header, then product, so a rerun starts from the same
        ' rows. Order 9601 has flag N and no bi_no, while 9602 has flag A and bi_no set; the test
        ' expects only 9601 to count as pending.
        Sql("delete from lpodet where bi_vno in (9601, 9602); delete from lpohead where bi_vno in (9601, 9602); delete from promas where pm_cod = 'PR2O1'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('PR2O1','ORDER SUGAR','GEN',1); " &
            "insert into lpohead (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg, bi_no) values (9601, 'HO', '2026-08-05', 'S001', 'N', null), (9602, 'HO', '2026-08-06', 'S001', 'A', '9602'); " &
            "insert into lpodet (bi_vno, bi_sno, bi_pmcod, bi_qty, bi_frq, bi_rt) values (9601, 1, 'PR2O1', 5, 1, 8), (9602, 1, 'PR2O1', 2, 0, 8)")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.PendingPurchaseOrderToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of PendPuOrd)() IsNot Nothing)
                   Dim f = Ui.Open(Of PendPuOrd)()
                   f.DtpFr.Value = New Date(2026, 8, 1)
                   f.DtPto.Value = New Date(2026, 8, 31)
                   f.txtBc.Text = "HO"
                   ' Clearing the message list before the click means LastMessage can only come
                   ' from this click.
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   ' The wait ends on either outcome, a bound grid or a shown message, and the
                   ' next assert decides which one it was.
                   Ui.Until(Function() f.DgvOrd.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   ' When a message did appear, the joined message list becomes the failure text.
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvOrd.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal(9601, CInt(t.Rows(0)("bi_vno")))
                   Assert.Equal("ORDER SUGAR", CStr(t.Rows(0)("pm_nm")))
                   ' Supplier S001 is not inserted by this test, so the name BETA SUPPLIERS comes
                   ' from rows already in the database.
                   Assert.Equal("BETA SUPPLIERS", CStr(t.Rows(0)("ac_nm")))
                   ' 40 matches quantity 5 times rate 8 on the one line of order 9601.
                   Assert.Equal(40.0, CDbl(t.Rows(0)("bi_amt")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Pending_purchase_order_refuses_a_from_date_after_the_to_date()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.PendingPurchaseOrderToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of PendPuOrd)() IsNot Nothing)
                   Dim f = Ui.Open(Of PendPuOrd)()
                   ' The dates are reversed on purpose. The form must answer with the message and
                   ' leave the grid unbound.
                   f.DtpFr.Value = New Date(2026, 8, 31)
                   f.DtPto.Value = New Date(2026, 8, 1)
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() IsNot Nothing)
                   Assert.Equal("From date is after the To date", Ui.LastMessage())
                   Assert.Null(f.DgvOrd.DataSource)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Adhoc_pending_register_lists_the_stock_sold_beyond_the_stock()
        ' Two AD stock rows of the same product go in, with quantity 6 and st_mi 6, then quantity
        ' 4 and st_mi 0, both at price 10. The register is expected to fold them into one row.
        Sql("delete from stomas where st_cod = 'PR2A1'; delete from promas where pm_cod = 'PR2A1'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('PR2A1','ADHOC GHEE','GEN',2); " &
            "insert into stomas (st_cod, st_brcod, st_tc, st_qty, st_mi, st_prt, st_dt) values ('PR2A1', 'HO', 'AD', 6, '6', 10, '2026-08-07'), ('PR2A1', 'HO', 'AD', 4, '0', 10, '2026-08-08')")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.AdhocPendingRegisterToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of AdhocRegNew)() IsNot Nothing)
                   Dim f = Ui.Open(Of AdhocRegNew)()
                   f.DtpFr.Value = New Date(2026, 8, 1)
                   f.DtPto.Value = New Date(2026, 8, 31)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvAdhoc.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   ' Other products may sit in the same period and branch, so the rows are
                   ' filtered to this product code.
                   Dim t = CType(f.DgvAdhoc.DataSource, DataTable).Select("st_cod = 'PR2A1'")
                   Assert.Equal(1, t.Length)
                   Assert.Equal("ADHOC GHEE", CStr(t(0)("pm_nm")))
                   Assert.Equal(3.0, CDbl(t(0)("st_mi")))
                   ' 30 matches the asserted st_mi of 3 times the price of 10.
                   Assert.Equal(30.0, CDbl(t(0)("st_value")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>A posted purchase bill (GRN) of branch HO from BETA SUPPLIERS with one line of product pc (made here too).</summary>
    Private Shared Sub Grn(no As String, dt As String, typ As Integer, pc As String, prt As Double, nrt As Double, srt As Double, qty As Double, dis As Double, tax As Double, Optional cur As String = "")
        ' Deletes any earlier bill with this number, the product's stock and the product, then
        ' inserts the product, the header and one line. The header total is prt times qty, and
        ' rd_mrp takes the srt value. Currency columns are added only when cur is not empty; cur
        ' then holds the code and rate, comma-separated, pasted straight into the value list. The
        ' line takes rd_rhid from the header through insert-select on rh_grn, so the header insert
        ' must come first. Example: prt 10 and qty 4 give a total of 40.
        Sql("delete from rctdet where rd_grn = '" & no & "'; delete from rcthead where rh_grn = '" & no & "'; delete from stomas where st_cod = '" & pc & "'; delete from promas where pm_cod = '" & pc & "'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('" & pc & "', 'ITEM " & pc & "', 'GEN', 1); " &
            "insert into rcthead (rh_grn, rh_brcod, rh_dt, rh_bdt, rh_rn, rh_sup, rh_typ, rh_tot, rh_disamt, rh_taxamt" & If(cur = "", "", ", rh_curcod, rh_currate") & ") values ('" & no & "', 'HO', '" & dt & "', '" & dt & "', 'INV-" & no & "', 'S001', " & typ & ", " & prt * qty & ", " & dis & ", " & tax & If(cur = "", "", ", " & cur) & "); " &
            "insert into rctdet (rd_rhid, rd_grn, rd_brcod, rd_dt, rd_sno, rd_pc, rd_qty, rd_bun, rd_prt, rd_nrt, rd_srt, rd_mrp, rd_tot, rd_disamt, rd_taxamt) " &
            "select rh_id, rh_grn, 'HO', rh_dt, 1, '" & pc & "', " & qty & ", 1, " & prt & ", " & nrt & ", " & srt & ", " & srt & ", " & prt * qty & ", " & dis & ", " & tax & " from rcthead where rh_grn = '" & no & "'")
    End Sub

    <Fact>
    Public Sub Purchase_register_lists_a_posted_grn_and_its_lines()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Account("PR2GSUP", "PR2 GRN SUPPLIER", "SC")
                   Account("PR2PUR", "PR2 PURCHASE", "PU")
                   ' The product is dropped only when no stock row refers to it, and inserted only
                   ' when missing. This keeps a single PR2P0 row across reruns, with purchase
                   ' price 8 and purchase account PR2PUR.
                   Sql("update acmas set ac_typ = 1 where ac_cod = 'PR2GSUP'; delete from promas where pm_cod = 'PR2P0' and not exists (select 1 from stomas where st_cod = 'PR2P0'); " &
                       "insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_mrp, pm_puaccod) select 'PR2P0', 'PR2 BROOM', 1, 8, 10, 12, 'PR2PUR' where not exists (select 1 from promas where pm_cod = 'PR2P0')")
                   ' A GRN posted through GRN Entry, its line loaded through its DataLoader.
                   Dim g = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   TypeIn(g.txtSupCode, "PR2GSUP")
                   ' A bill number taken from the clock ticks mod 100000000 differs on each run,
                   ' so the new bill does not repeat an earlier one.
                   g.txtBillNo.Text = "PR2-" & (Date.Now.Ticks Mod 100000000)
                   ' The timer checks every 200 ms for a visible DataLoader and stops itself on
                   ' the first hit. It then puts one tab-separated line on the clipboard, pastes
                   ' it and confirms. It is started before the loader button is clicked so that it
                   ' can act once the loader window shows.
                   Dim tm As New System.Windows.Forms.Timer With {.Interval = 200}
                   AddHandler tm.Tick, Sub()
                                           Dim d = Ui.Open(Of DataLoader)()
                                           If d Is Nothing OrElse Not d.Visible Then Exit Sub
                                           tm.Stop()
                                           ' This one pasted line becomes the GRN's only item; the
                                           ' later asserts expect quantity 5 and a net of 40 for
                                           ' it.
                                           Clipboard.SetText(String.Join(vbTab, {"PR2P0", "PR2 BROOM", "5", "0", "8", "0", "0", "B1", "", "", "10", "12", "0"}) & vbCrLf)
                                           d.BtnPaste.PerformClick()
                                           d.BtnOk.PerformClick()
                                       End Sub
                   tm.Start()
                   g.BtnDataloader.PerformClick()
                   ' Confirmation prompts during the update are answered yes. The Finally resets
                   ' the flag even when the click throws, so later steps get their normal answers.
                   Ui.AnswerYes = True
                   Try
                       g.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' An empty GRN label means the bill was not posted, and the collected messages
                   ' explain why.
                   Dim grn = g.LblGrn.Text
                   Assert.False(String.IsNullOrEmpty(grn), String.Join(" | ", Ui.Messages))
                   g.Close()
                   Dim f = OpenFrom(Of PurchaseRegNew)(m.PurchaseRegisterToolStripMenuItem)
                   ' The GRN was entered without setting a date, so the register range covers the
                   ' whole current year.
                   f.DtpFr.Value = New Date(Date.Today.Year, 1, 1)
                   f.DtpTo.Value = New Date(Date.Today.Year, 12, 31)
                   f.txtBc.Text = "HO"
                   ' Type index 1 must list this GRN, while type index 2, tried below, must leave
                   ' it out.
                   f.CmbTyp.SelectedIndex = 1
                   f.BtnGenerate.PerformClick()
                   Dim t = CType(f.RptView.DataSource, DataTable)
                   Dim r = t.Select("s_grno = '" & grn & "'")
                   Assert.Equal(1, r.Length)
                   Assert.Equal("PR2 GRN SUPPLIER", CStr(r(0)("s_sunm")))
                   Assert.Equal(40.0, CDbl(r(0)("s_net")))
                   ' The grid row is picked at the same index as the DataTable row, which assumes
                   ' the grid shows the table rows in table order. Enter on that cell fills
                   ' DgvItem with the bill's lines.
                   f.RptView.CurrentCell = f.RptView.Rows(t.Rows.IndexOf(r(0))).Cells("s_grno")
                   Key(f.RptView, Keys.Enter)
                   Dim items = CType(f.DgvItem.DataSource, DataTable)
                   Assert.Equal(1, items.Rows.Count)
                   Assert.Equal("PR2P0", CStr(items.Rows(0)("s_code")))
                   Assert.Equal(5.0, CDbl(items.Rows(0)("s_qty")))
                   ' Regenerating with the other type must drop the same GRN, so the type
                   ' selection really filters the bills.
                   f.CmbTyp.SelectedIndex = 2
                   f.BtnGenerate.PerformClick()
                   Assert.Empty(CType(f.RptView.DataSource, DataTable).Select("s_grno = '" & grn & "'"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Purchase_return_register_lists_the_returns_with_their_net()
        ' The return header has total 50, discount 0 and tax 6, and the line has quantity 5 at 10.
        ' The register net is expected to be 56, that is 50 − 0 + 6.
        Sql("delete from pretdet where rd_no = 'PR2R1'; delete from prethead where rh_no = 'PR2R1'; delete from promas where pm_cod = 'PR2P9'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('PR2P9', 'RETURN OIL', 'GEN', 1); " &
            "insert into prethead (rh_no, rh_brcod, rh_dt, rh_sup, rh_tot, rh_disamt, rh_taxamt) values ('PR2R1', 'HO', '2026-04-12', 'S001', 50, 0, 6); " &
            "insert into pretdet (rd_rhid, rd_no, rd_brcod, rd_dt, rd_sno, rd_pc, rd_qty, rd_prt, rd_tot, rd_taxamt) select rh_id, rh_no, 'HO', rh_dt, 1, 'PR2P9', 5, 10, 50, 6 from prethead where rh_no = 'PR2R1'")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.PurchaseReturnRegisterToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of PurchaseRetReg)() IsNot Nothing)
                   Dim f = Ui.Open(Of PurchaseRetReg)()
                   f.DtpFr.Value = New Date(2026, 4, 1)
                   f.DtpTo.Value = New Date(2026, 4, 30)
                   f.txtBc.Text = "HO"
                   f.BtnGenerate.PerformClick()
                   Dim t = CType(f.RptView.DataSource, DataTable)
                   Dim r = t.Select("s_grno = 'PR2R1'")
                   Assert.Equal(1, r.Length)
                   Assert.Equal("BETA SUPPLIERS", CStr(r(0)("s_sunm")))
                   Assert.Equal(56.0, CDbl(r(0)("s_net")))
                   ' As in the purchase register, Enter on the selected return's number loads its
                   ' lines into DgvItem.
                   f.RptView.CurrentCell = f.RptView.Rows(t.Rows.IndexOf(r(0))).Cells("s_grno")
                   Key(f.RptView, Keys.Enter)
                   Dim d = CType(f.DgvItem.DataSource, DataTable)
                   Assert.Equal("RETURN OIL", CStr(d.Rows(0)("s_pmnm")))
                   Assert.Equal(5.0, CDbl(d.Rows(0)("s_qty")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Bill_wise_purchase_shows_each_bill_with_its_lines_margin_and_stock()
        ' The GRN has purchase rate 10, net rate 8, selling rate 12 and quantity 4, and the extra
        ' stock row gives HO a quantity of 7.
        Grn("PR2G3", "2026-05-14", 0, "PR2P3", 10, 8, 12, 4, 0, 0)
        Sql("insert into stomas (st_cod, st_brcod, st_qty, st_prt) values ('PR2P3', 'HO', 7, 10)")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' The form is built and shown directly under the main window, not opened
                   ' through a menu item.
                   Dim f As New PurchaseBillWise
                   f.MdiParent = m
                   f.Show()
                   f.DtpDt.Value = New Date(2026, 5, 1)
                   f.DtpDtt.Value = New Date(2026, 5, 31)
                   f.Txtsupcode.Text = "S001"
                   f.txtBc.Text = "HO"
                   f.BtnGenerate.PerformClick()
                   Dim t = CType(f.RptView.DataSource, DataTable)
                   ' In this report the bill's header row carries the GRN number in PM_COD and is
                   ' flagged with *. Its line follows on the next row, which the index + 1 relies
                   ' on.
                   Dim h = t.Select("PM_COD = 'PR2G3'")
                   Assert.Equal(1, h.Length)
                   Assert.Equal("*", CStr(h(0)("FLG")))
                   Dim l = t.Rows(t.Rows.IndexOf(h(0)) + 1)
                   Assert.Equal("PR2P3", CStr(l("PM_COD")))
                   ' 50 matches (12 − 8) / 8 × 100, the selling rate over the net rate as a
                   ' percentage.
                   Assert.Equal(50.0, CDbl(l("RD_MAR")))
                   Assert.Equal(7.0, CDbl(l("ST_QTY")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Purchase_register_billwise_lists_the_lines_of_each_bill()
        ' Purchase rate 20 and quantity 3 give a total of 60, with discount 6 and tax 3. The
        ' asserted net is 57, that is 60 − 6 + 3.
        Grn("PR2G4", "2026-06-16", 0, "PR2P4", 20, 20, 25, 3, 6, 3)
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.BillWisePurhaseToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of PurchaseRegBillwise)() IsNot Nothing)
                   Dim f = Ui.Open(Of PurchaseRegBillwise)()
                   f.DtpFr.Value = New Date(2026, 6, 1)
                   f.DtPto.Value = New Date(2026, 6, 30)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvPur.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim r = CType(f.DgvPur.DataSource, DataTable).Select("BillNo = 'PR2G4'")
                   Assert.Equal(1, r.Length)
                   Assert.Equal("BETA SUPPLIERS", CStr(r(0)("Party")))
                   Assert.Equal("ITEM PR2P4", CStr(r(0)("Product")))
                   Assert.Equal(57.0, CDbl(r(0)("Net")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Purchase_register_import_lists_the_international_purchases()
        ' On conflict do nothing keeps an existing currency 97 from failing the batch on reruns.
        Sql("insert into currencymas (c_cod, c_nm, c_rate) values (97, 'PR2 DOLLAR', 80) on conflict do nothing")
        ' PR2G5 is type 2 with currency 97 at rate 80, and its total is 800 × 10 = 8000, so
        ' ForeignValue is expected to be 8000 / 80 = 100. PR2G6 is type 0 with no currency and
        ' must not appear.
        Grn("PR2G5", "2026-07-18", 2, "PR2P5", 800, 800, 900, 10, 0, 0, "97, 80")
        Grn("PR2G6", "2026-07-19", 0, "PR2P6", 10, 10, 12, 1, 0, 0)
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.PurchaseRegisterImportToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of ImportPuReg)() IsNot Nothing)
                   Dim f = Ui.Open(Of ImportPuReg)()
                   f.DtpFr.Value = New Date(2026, 7, 1)
                   f.DtPto.Value = New Date(2026, 7, 31)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvImp.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvImp.DataSource, DataTable)
                   Assert.Empty(t.Select("GRN = 'PR2G6'"))
                   Dim r = t.Select("GRN = 'PR2G5'")
                   Assert.Equal("PR2 DOLLAR", CStr(r(0)("Currency")))
                   Assert.Equal(100.0, CDbl(r(0)("ForeignValue")))
                   ' The wait checks for the Product column because the previous table is still
                   ' bound, so a plain non-null check would pass before the new layout arrives.
                   f.CmbOpt.SelectedIndex = 1
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvImp.DataSource IsNot Nothing AndAlso CType(f.DgvImp.DataSource, DataTable).Columns.Contains("Product"))
                   r = CType(f.DgvImp.DataSource, DataTable).Select("GRN = 'PR2G5'")
                   Assert.Equal("ITEM PR2P5", CStr(r(0)("Product")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Pending_transfer_to_update_leaves_out_the_transfers_taken_in()
        ' Both transfers leave HO for B2. The GRN in branch B2 has reference number PR2T2 and HO's
        ' account as supplier, so only PR2T1 should still be pending, with its amount of 120.
        Sql("delete from rcthead where rh_grn = 'PR2G7'; delete from tfrhead where sh_no in ('PR2T1', 'PR2T2'); " &
            "insert into tfrhead (sh_no, sh_brcod, sh_dt, sh_cucod, sh_amt) values ('PR2T1', 'HO', '2026-02-20', 'B2', 120), ('PR2T2', 'HO', '2026-02-21', 'B2', 80); " &
            "insert into rcthead (rh_grn, rh_brcod, rh_dt, rh_rn, rh_sup, rh_typ) select 'PR2G7', 'B2', '2026-02-22', 'PR2T2', br_accod, 1 from brmas where br_cod = 'HO'")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.PendingTransferToUpdateToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of UnUpdReg)() IsNot Nothing)
                   Dim f = Ui.Open(Of UnUpdReg)()
                   f.DtpFr.Value = New Date(2026, 2, 1)
                   f.DtPto.Value = New Date(2026, 2, 28)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvTfr.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvTfr.DataSource, DataTable)
                   Assert.Equal(1, t.Select("BillNo = 'PR2T1'").Length)
                   Assert.Empty(t.Select("BillNo = 'PR2T2'"))
                   Assert.Equal(120.0, CDbl(t.Select("BillNo = 'PR2T1'")(0)("Amount")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Gstr1_b2b_adds_the_purchase_returns_to_registered_suppliers()
        ' Steps.Admin runs first, and the supplier account is created after it, outside the UI
        ' block.
        Ui.Run(Sub() Steps.Admin())
        Steps.Account("PR2SUP", "PR2 REGD SUPPLIER", "SC")
        ' The supplier's address gets a GSTIN and state 32 so that its return qualifies as B2B.
        ' The return of 200 with tax 24 should show NET 224 and taxable 200.
        Sql("update acaddress set ad_stno = '32PRTWO1234F1Z5', ad_state = '32' where ad_acid = (select ac_id from acmas where ac_cod = 'PR2SUP'); " &
            "delete from pretdet where rd_no = 'PR2R2'; delete from prethead where rh_no = 'PR2R2'; " &
            "insert into prethead (rh_no, rh_brcod, rh_dt, rh_sup, rh_tot, rh_disamt, rh_taxamt) values ('PR2R2', 'HO', '2026-01-22', 'PR2SUP', 200, 0, 24); " &
            "insert into pretdet (rd_rhid, rd_no, rd_brcod, rd_dt, rd_sno, rd_pc, rd_qty, rd_prt, rd_ptax, rd_tot, rd_taxamt) select rh_id, rh_no, 'HO', rh_dt, 1, 'PR2P9', 2, 100, 12, 200, 24 from prethead where rh_no = 'PR2R2'")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f As New GSTR1B2B
                   f.MdiParent = m
                   f.Show()
                   f.DtpFr.Value = New Date(2026, 1, 1)
                   f.DtpTo.Value = New Date(2026, 1, 31)
                   f.txtBc.Text = "HO"
                   ' The returns check box is ticked so that purchase returns are added to the B2B
                   ' rows.
                   f.Chkpret.Checked = True
                   f.BtnGenerate.PerformClick()
                   ' The grid rows are read directly, skipping the new-row placeholder, because
                   ' the test looks at cells rather than the data source.
                   Dim r = f.RptView.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow AndAlso CStr(x.Cells("billno").Value) = "PR2R2").ToList()
                   Assert.Equal(1, r.Count)
                   Assert.Equal("32PRTWO1234F1Z5", CStr(r(0).Cells("GSTIN").Value))
                   Assert.Equal(224.0, CDbl(r(0).Cells("NET").Value))
                   Assert.Equal(200.0, CDbl(r(0).Cells("txble").Value))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Consolidated_po_works_out_the_quantity_to_order()
        ' October sales are 40 + 20 = 60 (sq), and the September sale of 7 shows as lms1. Stock is
        ' 3 and the pending order is 2. The asserted quantity to order, 55, matches 60 − 3 − 2.
        ' The product carries company code PR2C, which is typed into TxtCode as the filter.
        Sql("insert into commas (cm_cod, cm_nm) values ('PR2C', 'PR2 COMPANY') on conflict do nothing; delete from saldet where sd_pc = 'PR2C1'; delete from stomas where st_cod = 'PR2C1'; " &
            "delete from lpodet where bi_vno = 9603; delete from lpohead where bi_vno = 9603; delete from promas where pm_cod = 'PR2C1'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('PR2C1', 'PR2 TEA', 'PR2C', 1); " &
            "insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_no) values ('HO', 'PR2C1', '2026-10-05', 40, 'S-PR2C1'), ('HO', 'PR2C1', '2026-10-20', 20, 'S-PR2C2'), ('HO', 'PR2C1', '2026-09-10', 7, 'S-PR2C3'); " &
            "insert into stomas (st_cod, st_brcod, st_qty, st_prt) values ('PR2C1', 'HO', 3, 5); " &
            "insert into lpohead (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg) values (9603, 'HO', '2026-10-21', 'S001', 'N'); " &
            "insert into lpodet (bi_vno, bi_sno, bi_pmcod, bi_qty) values (9603, 1, 'PR2C1', 2)")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = OpenFrom(Of PoAnalysis)(m.ConsolidatedPOToolStripMenuItem)
                   f.DtpFr.Value = New Date(2026, 10, 1)
                   f.DtPto.Value = New Date(2026, 10, 31)
                   f.txtBc.Text = "HO"
                   f.TxtInto.Text = "30"
                   f.TxtCode.Text = "PR2C"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvPo.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvPo.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal(60.0, CDbl(t.Rows(0)("sq")))
                   Assert.Equal(7.0, CDbl(t.Rows(0)("lms1")))
                   Assert.Equal(3.0, CDbl(t.Rows(0)("stk")))
                   Assert.Equal(2.0, CDbl(t.Rows(0)("po")))
                   Assert.Equal(55.0, CDbl(t.Rows(0)("qty")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Updated_pdt_stock_report_lists_the_posted_stock_entries()
        ' Entry 9701 is flagged Y and 9702 is not, so only 9701 should be listed. Its difference
        ' of −2 matches 8 − 10 (sd_qty − sd_bqty), and its value of −8 is −2 times rate 4.
        Sql("delete from stkentrydet where sd_vn in (9701, 9702) and sd_brcod = 'HO'; delete from stkentry where sh_vn in (9701, 9702) and sh_brcod = 'HO'; delete from promas where pm_cod = 'PR2S1'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('PR2S1', 'PR2 COUNTED SOAP', 'GEN', 1); " &
            "insert into stkentry (sh_vn, sh_brcod, sh_dt, sh_uflg) values (9701, 'HO', '2026-08-25', 'Y'), (9702, 'HO', '2026-08-26', ''); " &
            "insert into stkentrydet (sd_vn, sd_brcod, sd_sno, sd_pc, sd_qty, sd_bqty, sd_rate) values (9701, 'HO', 1, 'PR2S1', 8, 10, 4), (9702, 'HO', 1, 'PR2S1', 5, 5, 4)")
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = OpenFrom(Of UPDStocklist)(m.UpdatedPDTStockReportToolStripMenuItem)
                   f.DtpFr.Value = New Date(2026, 8, 25)
                   f.DtPto.Value = New Date(2026, 8, 26)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvStk.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvStk.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal(9701, CInt(t.Rows(0)("EntryNo")))
                   Assert.Equal("PR2 COUNTED SOAP", CStr(t.Rows(0)("Product")))
                   Assert.Equal(-2.0, CDbl(t.Rows(0)("Difference")))
                   Assert.Equal(-8.0, CDbl(t.Rows(0)("Value")))
                   f.Close()
               End Sub)
    End Sub
End Class
