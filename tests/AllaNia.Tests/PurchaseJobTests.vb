Imports allaNia

''' <summary>Purchase and stock: the GRN entry (Inventory > Transactions > GRN Entry), its posting
''' to stock and the ledger, and the purchase return.</summary>
Public Class PurchaseJobTests
    ''' <summary>A supplier PS2SUP, a purchase account PS2PUR and a soap PS2P1 bought into it.</summary>
    Private Shared Sub Seed()
        Account("PS2SUP", "PS2 SUPPLIER", "SC")
        Account("PS2PUR", "PS2 PURCHASE", "PU")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' The supplier's ac_typ is set on every run; the soap is inserted only when missing, at
        ' buy rate 8, selling rate 10 and MRP 12, and with no group codes.
        For Each s In {"update acmas set ac_typ = 1 where ac_cod = 'PS2SUP'",
                       "insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_mrp, pm_puaccod) select 'PS2P1', 'PS2 SOAP', 1, 8, 10, 12, 'PS2PUR' where not exists (select 1 from promas where pm_cod = 'PS2P1')"}
            ' Each statement's text is the failure message, so a failed seed names the SQL that
            ' failed.
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>Opens GRN Entry from its menu, names the supplier and bill, and loads qty lines of the
    ''' soap at rate 8 through its DataLoader.</summary>
    Private Shared Function GrnOf(m As Mainform, billno As String, qty As Integer) As Purchase
        Dim f = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
        TypeIn(f.txtSupCode, "PS2SUP")
        f.txtBillNo.Text = billno
        ' The timer is started before the loader is clicked, so its ticks can reach the loader
        ' while the click is still being handled; a tick returns early until the loader is
        ' visible, then stops the timer before pasting, so the line is pasted only once.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Ui.Open(Of DataLoader)()
                               If d Is Nothing OrElse Not d.Visible Then Exit Sub
                               t.Stop()
                               ' One tab-separated line: the third field carries qty and the fifth
                               ' field the rate 8, matching the soap's seeded buy rate.
                               Clipboard.SetText(String.Join(vbTab, {"PS2P1", "PS2 SOAP", CStr(qty), "0", "8", "0", "0", "B1", "", "", "10", "12", "0"}) & vbCrLf)
                               d.BtnPaste.PerformClick()
                               d.BtnOk.PerformClick()
                           End Sub
        t.Start()
        f.BtnDataloader.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub A_GRN_line_typed_into_the_grid_shows_the_product_and_the_total()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' This product is written with group codes, unlike the soap in Seed, and is
                   ' guarded by not exists, so its first name stays on reruns.
                   Dim s = "insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_mrp, pm_puaccod, pm_ig, pm_sg, pm_cc) select 'PS2P9', 'PS2 TOWEL', 1, 8, 10, 12, 'PS2PUR', 'PS2G', 'PS2S', 'PS2C' where not exists (select 1 from promas where pm_cod = 'PS2P9')"
                   Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Dim f = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   ' Focus goes to the supplier box before its text is set, and then the grid gets
                   ' the product code.
                   f.txtSupCode.Focus()
                   f.txtSupCode.Text = "PS2SUP"
                   f.txtBillNo.Text = "PS2-T1"
                   Cell(f.KtFlex1, 1, 1, "PS2P9")
                   ' StartsWith is used so that any text after the product name in the cell does
                   ' not break the check.
                   Assert.StartsWith("PS2 TOWEL", f.KtFlex1.get_TextMatrix(1, 2))
                   Cell(f.KtFlex1, 1, 4, "5")
                   ' 5 pieces at buy rate 8 give a net of 40.
                   Assert.Equal(40.0, Val(f.LblNet.Text))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_saved_GRN_entry_loads_back_by_its_voucher_number()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   ' The bill number changes from run to run, so the trcthead lookup below finds
                   ' this run's save and not an older one.
                   Dim bill = "PS2-" & (Date.Now.Ticks Mod 100000000)
                   Dim f = GrnOf(m, bill, 5)
                   Assert.Equal(40.0, Val(f.LblNet.Text))
                   ' The voucher number is read before the save, because the save moves the box on
                   ' to the next number.
                   Dim vn = CInt(Val(f.txtVouNo.Text))
                   f.Btnsave.PerformClick()
                   ' The saved header must hold the bill number under this voucher number.
                   Assert.Equal(bill, Scalar("select trh_rn from trcthead where trh_vn = " & vn))
                   ' After a save, the voucher box shows the next number (vn + 1), ready for a new
                   ' entry.
                   Assert.Equal(CStr(vn + 1), f.txtVouNo.Text)
                   ' Typing the old number back in must reload the supplier, bill, line, quantity
                   ' and the net of 5 × 8 = 40.
                   TypeIn(f.txtVouNo, CStr(vn))
                   Assert.Equal("PS2SUP", f.txtSupCode.Text)
                   Assert.Equal(bill, f.txtBillNo.Text)
                   Assert.Equal("PS2P1", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal(5.0, Val(f.KtFlex1.get_TextMatrix(1, 4)))
                   Assert.Equal(40.0, Val(f.LblNet.Text))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_posted_GRN_brings_its_stock_in_and_credits_the_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = GrnOf(m, "PS2-" & (Date.Now.Ticks Mod 100000000), 6)
                   ' AnswerYes is set back to False in Finally even if the click throws, so no
                   ' later step starts with it still set.
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' LblGrn is empty if the update did not post; the assertion's message then
                   ' shows every collected message.
                   Dim grn = f.LblGrn.Text
                   Assert.False(String.IsNullOrEmpty(grn), String.Join(" | ", Ui.Messages))
                   ' The stock row for this GRN at branch HO must hold the 6 pieces received.
                   Assert.Equal("6", Scalar("select st_qty from stomas where st_cod = 'PS2P1' and st_vn = '" & grn & "' and st_brcod = 'HO'"))
                   ' rh_levn links the receipt header to its ledger voucher; the two rows below
                   ' are both looked up under that voucher number.
                   Dim lvn = Scalar("select rh_levn from rcthead where rh_grn = '" & grn & "' and rh_brcod = 'HO'")
                   ' 6 pieces × buy rate 8 = 48, on the supplier's row with le_tc '2' and on the
                   ' purchase account's row with le_tc '1'.
                   Assert.Equal("48", Scalar("select le_amt from ledger where le_vtyp = '04' and le_vn = " & lvn & " and le_cod = 'PS2SUP' and le_tc = '2'"))
                   Assert.Equal("48", Scalar("select le_amt from ledger where le_vtyp = '04' and le_vn = " & lvn & " and le_cod = 'PS2PUR' and le_tc = '1'"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_GRN_entry_without_a_bill_number_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   ' An empty bill number with one loaded line must be refused by the save with
                   ' the exact message below.
                   Dim f = GrnOf(m, "", 1)
                   f.Btnsave.PerformClick()
                   Assert.Equal("Bill No. not entered", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Opens Purchase Return from its menu for supplier PS2SUP and enters qty packs of
    ''' PS2P2, picking its batch bought from PS2SUP in the batch list as Enter picks it.</summary>
    Private Shared Function ReturnOf(m As Mainform, qty As Integer, Optional pick As Boolean = True) As PurchaseReturn
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' The shampoo and its one stock batch are inserted only when missing, so the batch starts
        ' at 20 on the first run and keeps whatever quantity earlier returns left.
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_puaccod) select 'PS2P2', 'PS2 SHAMPOO', 1, 8, 10, 'PS2PUR' where not exists (select 1 from promas where pm_cod = 'PS2P2')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_nrt, st_sup, st_rn) select 'PS2P2', pm_id, 'HO', 20, 8, 8, 'PS2SUP', 'PS2-R' from promas where pm_cod = 'PS2P2' and not exists (select 1 from stomas where st_cod = 'PS2P2')"}
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
        Dim f = OpenFrom(Of PurchaseReturn)(m.PurchaseReturnToolStripMenuItem)
        TypeIn(f.txtSupCode, "PS2SUP")
        Cell(f.KtFlex1, 1, 1, "PS2P2")
        ' The name must be filled in before the quantity is typed, which shows the product code
        ' was accepted.
        Assert.StartsWith("PS2 SHAMPOO", f.KtFlex1.get_TextMatrix(1, 2))
        Cell(f.KtFlex1, 1, 3, CStr(qty))
        ' With pick False no batch is chosen, which is what the test for unbatched lines needs.
        If pick Then
            ' The first batch row's ST_BN cell is made current, because Return acts on the current
            ' cell.
            f.DgStock.CurrentCell = f.DgStock.Rows(0).Cells("ST_BN")
            Key(f.DgStock, Keys.Return)
        End If
        Return f
    End Function

    <Fact>
    Public Sub A_posted_purchase_return_takes_its_stock_back_and_debits_the_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = ReturnOf(m, 2)
                   ' Column 20 of the line holds the st_id of the picked batch, and the stock is
                   ' checked on that row.
                   Dim stid = f.KtFlex1.get_TextMatrix(1, 20)
                   ' The stock is read before posting, and the later check is relative to it,
                   ' because earlier runs have already taken returns from the same seeded batch.
                   Dim stock = CDbl(Scalar("select st_qty from stomas where st_id = " & stid))
                   ' 2 packs × buy rate 8 = 16.
                   Assert.Equal(16.0, Val(f.LblNet.Text))
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The newest return for the supplier, by rh_id, is taken as the one just
                   ' posted.
                   Dim no = Scalar("select rh_no from prethead where rh_sup = 'PS2SUP' order by rh_id desc")
                   Assert.False(String.IsNullOrEmpty(no), String.Join(" | ", Ui.Messages))
                   ' Posting must lower the picked batch by exactly the 2 returned.
                   Assert.Equal(stock - 2, CDbl(Scalar("select st_qty from stomas where st_id = " & stid)))
                   Dim lvn = Scalar("select rh_levn from prethead where rh_no = '" & no & "' and rh_brcod = 'HO'")
                   ' The supplier's ledger row with le_tc '1' under the return's voucher must
                   ' carry the 16.
                   Assert.Equal("16", Scalar("select le_amt from ledger where le_vtyp = '06' and le_vn = " & lvn & " and le_cod = 'PS2SUP' and le_tc = '1'"))
                   ' The debit note is shown in the report viewer.
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Ui.Open(Of Rpt_Viewer)().Close()
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_purchase_return_line_without_a_batch_is_not_posted()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = ReturnOf(m, 1, False)
                   ' The return count is read before posting, so the test can show that the
                   ' refused post wrote no header.
                   Dim returns = Scalar("select count(*) from prethead")
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The refusal names the product whose line has no batch.
                   Assert.StartsWith("No Batch selected for PS2 SHAMPOO", Ui.LastMessage())
                   Assert.Equal(returns, Scalar("select count(*) from prethead"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_request_for_proposal_is_made_for_each_supplier_ticked()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of RFP)(m.ReToolStripMenuItem)
                   ' R01 is written straight into TxtRc without typing or leaving the box.
                   f.TxtRc.Text = "R01"
                   Cell(f.KtFlex1, 1, 1, "PS2P1")
                   Assert.StartsWith("PS2 SOAP", f.KtFlex1.get_TextMatrix(1, 2))
                   Cell(f.KtFlex1, 1, 3, "4")
                   ' 4 × the soap's selling rate of 10 gives a net of 40; the buy rate of 8 would
                   ' give 32.
                   Assert.Equal(40.0, Val(f.LblNet.Text))
                   f.BtnPrint.PerformClick()
                   ' The supplier's line is found by its second column, the account code.
                   Dim sup = f.ListCom.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = "PS2SUP")
                   ' Ticked with the space bar on the supplier's line.
                   f.ListCom.Focus()
                   sup.Selected = True
                   sup.Focused = True
                   Key(f.ListCom, Keys.Space)
                   ' The count is read before confirming, so exactly one new request must follow
                   ' for this supplier.
                   Dim made = CInt(Scalar("select count(*) from rfphead where rh_sucod = 'PS2SUP'"))
                   Ui.AnswerYes = True
                   Try
                       f.BtnSupOk.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal(made + 1, CInt(Scalar("select count(*) from rfphead where rh_sucod = 'PS2SUP'")))
                   ' The newest request's line for the soap must carry the 4 ordered.
                   Assert.Equal("4", Scalar("select d.rd_qty from rfphead h join rfpdet d on d.rd_rhid = h.rh_id where h.rh_sucod = 'PS2SUP' and d.rd_pmcod = 'PS2P1' order by h.rh_id desc"))
                   ' The request is shown in the report viewer.
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Ui.Open(Of Rpt_Viewer)().Close()
                   ' Validation is switched off before Close, so a failing Validating handler
                   ' cannot hold the form open.
                   f.AutoValidate = AutoValidate.Disable
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_stock_difference_list_shows_a_posted_counts_shortage()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The count for voucher 9201 is deleted and written again, so every run starts
                   ' from the same rows: counted qty 7 against book qty 10, at rate 5.
                   For Each s In {"insert into promas (pm_cod, pm_nm, pm_un) select 'PS2P3', 'PS2 TOWEL', 1 where not exists (select 1 from promas where pm_cod = 'PS2P3')",
                                  "delete from stkentrydet where sd_vn = 9201 and sd_brcod = 'HO'", "delete from stkentry where sh_vn = 9201 and sh_brcod = 'HO'",
                                  "insert into stkentry (sh_vn, sh_brcod, sh_dt, sh_uflg) values (9201, 'HO', '2026-11-05', 'Y')",
                                  "insert into stkentrydet (sd_vn, sd_brcod, sd_sno, sd_pc, sd_qty, sd_bqty, sd_rate) values (9201, 'HO', 1, 'PS2P3', 7, 10, 5)"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Difflist)(m.StockDifferenceListToolStripMenuItem)
                   ' The start date is the count's date, 2026-11-05.
                   f.DtpFr.Value = New Date(2026, 11, 5)
                   f.txtBc.Text = "HO"
                   f.BtnOk.PerformClick()
                   Dim t = CType(GridSource(f), DataTable)
                   Dim r = t.Select("Code = 'PS2P3'").Single()
                   ' 10 − 7 = 3 short, worth 3 × 5 = 15, and nothing in excess.
                   Assert.Equal(3.0, CDbl(r("ShortQty")))
                   Assert.Equal(15.0, CDbl(r("ShortValue")))
                   Assert.Equal(0.0, CDbl(r("ExcessQty")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Makes the pending customer order no (voucher vn) of 2 soaps raised by HO on HO.</summary>
    Private Shared Sub CusOrder(no As String, vn As Integer)
        Seed()
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' The head is inserted without a guard, so each call adds a new order; the line is joined
        ' to the head by oh_orderno and asks for 2 soaps with no free quantity.
        For Each s In {"insert into cusordhead (oh_orno, oh_orderno, oh_brcod, oh_tobrcod, oh_ordt) values (" & vn & ", '" & no & "', 'HO', 'HO', '2026-11-06')",
                       "insert into cusorddet (co_ohid, co_sno, co_pmcod, co_un, co_qty, co_fqty) select oh_id, 1, 'PS2P1', 1, 2, 0 from cusordhead where oh_orderno = '" & no & "'"}
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>Opens Branch Request as Mainform's BranchRequestToolStripMenuItem_Click does (no menu
    ''' item that Mainform shows is joined to that handler).</summary>
    Private Shared Function Request(m As Mainform) As DownloadOrder
        ' The form is shown as an MDI child of Mainform, and DoEvents lets its load code run
        ' before the form is returned.
        Dim f As New DownloadOrder With {.MdiParent = m}
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Clicks (twice: double-clicks) the order no in the pending list.</summary>
    Private Shared Sub Pick(g As DataGridView, no As String, Optional twice As Boolean = False)
        ' First throws if the order number is not in the pending list, so a missing order fails
        ' the test at once.
        Dim r = g.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("OrderNo").Value) = no)
        ' The order number cell is made current before the click, so the form sees the row as
        ' selected.
        g.CurrentCell = r.Cells("OrderNo")
        ClickCell(g, r.Index, g.Columns("OrderNo").Index, twice)
    End Sub

    <Fact>
    Public Sub Branch_request_opens_a_pending_customer_order_and_approves_it_with_the_quantity_given()
        Ui.Run(Sub()
                   Dim m = Admin()
                   CusOrder("PS2-ORD", 9301)
                   Dim f = Request(m)
                   Dim r = CType(f.DgvPend.DataSource, DataTable).Select("OrderNo = 'PS2-ORD'").Single()
                   ' The order date 2026-11-06 is shown day first, as 06/11/2026.
                   Assert.Equal("06/11/2026", CStr(r("Date")))
                   ' The Branch column shows the branch name from brmas, not the code HO.
                   Assert.Equal(Scalar("select br_nm from brmas where br_cod = 'HO'"), CStr(r("Branch")))
                   Pick(f.DgvPend, "PS2-ORD", True)
                   Dim line = CType(f.DgvItem.DataSource, DataTable).Rows.Cast(Of DataRow)().Single()
                   Assert.Equal("PS2 SOAP", CStr(line("PM_NM")))
                   ' The approved quantity starts at the ordered 2.
                   Assert.Equal("2", CStr(line("CO_AQTY")))
                   ' The approved quantity is changed to 5 before saving.
                   TypeCell(f.DgvItem, 0, "CO_AQTY", "5")
                   Ui.AnswerYes = True
                   Try
                       f.BtnSave.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' On save, the header's flag becomes 'A' and the line's co_iqty takes the 5
                   ' typed, not the ordered 2.
                   Assert.Equal("A", Scalar("select oh_flg from cusordhead where oh_orderno = 'PS2-ORD'"))
                   Assert.Equal("5", Scalar("select co_iqty from cusorddet where co_ohid = (select oh_id from cusordhead where oh_orderno = 'PS2-ORD')"))
                   ' The approved order must also leave the on-screen pending list, without the
                   ' form being reopened.
                   Assert.Empty(CType(f.DgvPend.DataSource, DataTable).Select("OrderNo = 'PS2-ORD'"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Branch_request_deletes_a_pending_customer_order_with_its_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   CusOrder("PS2-DEL", 9302)
                   ' The head's id is read before the delete, because the lines are then checked
                   ' by that id once the head is gone.
                   Dim id = Scalar("select oh_id from cusordhead where oh_orderno = 'PS2-DEL'")
                   Dim f = Request(m)
                   Pick(f.DgvPend, "PS2-DEL")
                   Ui.AnswerYes = True
                   Try
                       ' Delete is pressed on the pending grid with the order's row current.
                       Key(f.DgvPend, Keys.Delete)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' Both the head and its lines must be gone from the database, and the row from
                   ' the pending grid.
                   Assert.Equal("0", Scalar("select count(*) from cusordhead where oh_orderno = 'PS2-DEL'"))
                   Assert.Equal("0", Scalar("select count(*) from cusorddet where co_ohid = " & id))
                   Assert.Empty(CType(f.DgvPend.DataSource, DataTable).Select("OrderNo = 'PS2-DEL'"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Branch_request_shows_the_next_pending_order_opened_after_an_approval()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' Two orders are made, so that the second can be opened after the first is
                   ' approved on the same form.
                   CusOrder("PS2-AP1", 9304)
                   CusOrder("PS2-AP2", 9305)
                   Dim f = Request(m)
                   Pick(f.DgvPend, "PS2-AP1", True)
                   Ui.AnswerYes = True
                   Try
                       f.BtnSave.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Pick(f.DgvPend, "PS2-AP2", True)
                   ' The second order must open with its own number and with its lines visible.
                   Assert.Equal("PS2-AP2", f.txtBillNo.Text)
                   Assert.True(f.DgvItem.Visible, "the opened order's lines are not on screen")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Billing_takes_a_pending_customer_order_into_the_bill_and_saves_it_with_the_order()
        Ui.Run(Sub()
                   Dim m = Admin()
                   CusOrder("PS2-BIL", 9303)
                   m.BillingToolStripMenuItem.PerformClick()
                   ' The newest Billing child is taken, because Billing windows from earlier steps
                   ' may still be open.
                   Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                   b.CmdCust.PerformClick()
                   Pick(b.DgvPend, "PS2-BIL", True)
                   Assert.Equal("PS2P1", b.KtFlex1.TextMatrix(1, 1))
                   ' The bill line takes the order's 2 soaps; 2 × selling rate 10 = 20.
                   Assert.Equal("2", b.KtFlex1.TextMatrix(1, 3))
                   Assert.Equal("PS2-BIL", b.txtorderno.Text)
                   Assert.Equal(20.0, Val(b.LblNet.Text))
                   b.TxtRc.Text = "R01"
                   ' Printing is switched off, and CloseModalForms is set only for the duration of
                   ' the click and cleared in Finally.
                   b.ChkPrint.Checked = False
                   Ui.CloseModalForms = True
                   Try
                       b.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   ' The saved bill must point back to the order's id through sh_ohid.
                   Assert.Equal(Scalar("select oh_id from cusordhead where oh_orderno = 'PS2-BIL'"), Scalar("select sh_ohid from salhead where sh_ordno = 'PS2-BIL'"))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_indent_is_mailed_to_its_supplier_through_the_mail_host()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The indent's supplier is a branch (the store PS2B), whose account PS2SUP has the mail.
                   For Each s In {"update acaddress set ad_mail = 'buyer@ps2.test' where ad_acid = (select ac_id from acmas where ac_cod = 'PS2SUP')",
                                  "update acaddress set ad_mail = 'other@ps2.test' where ad_acid = (select ac_id from acmas where ac_cod = 'PS2PUR')",
                                  "insert into brmas (br_cod, br_nm, br_accod, br_prefix) select 'PS2B', 'PS2 BRANCH', 'PS2SUP', 'PB' where not exists (select 1 from brmas where br_cod = 'PS2B')",
                                  "delete from brindentdet where bi_vno = 9401 and bi_brcod = 'HO'", "delete from brindent where bi_vno = 9401 and bi_brcod = 'HO'",
                                  "insert into brindent (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg) values (9401, 'HO', '2026-11-07', 'PS2B', 'N')",
                                  "insert into brindentdet (bi_vno, bi_brcod, bi_sno, bi_pmcod, bi_qty, bi_rt) values (9401, 'HO', 1, 'PS2P1', 12, 8)"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Indent)(m.BranchIndentToolStripMenuItem)
                   ' The indent is opened from the pending list.
                   Dim p = f.DgvPend.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("VouNo").Value) = "9401")
                   f.DgvPend.CurrentCell = p.Cells("VouNo")
                   ClickCell(f.DgvPend, p.Index, f.DgvPend.Columns("VouNo").Index, twice:=True)
                   ' The list is filtered by another supplier account.
                   f.cmbList.SelectedIndex = 1
                   ' TxtCode is filtered by PS2PUR, whose address has a different mail, so a To
                   ' line taken from this filter would name the other address.
                   TypeIn(f.TxtCode, "PS2PUR")
                   ' The mail folder beside the program, where the indent is exported for mailing, and the
                   ' account the program sends from (Module1's m_Gmailac), as an installation has them.
                   IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "mail"))
                   m_Gmailac = "store@ps2.test"
                   ' The mail folder comes from ALLANIA_MAILDIR and falls back to
                   ' /tmp/allania-mail when the variable is not set.
                   Dim box = If(Environment.GetEnvironmentVariable("ALLANIA_MAILDIR"), "/tmp/allania-mail")
                   ' The existing .eml files are counted first, so the wait below looks for a new
                   ' one.
                   Dim before = If(IO.Directory.Exists(box), IO.Directory.GetFiles(box, "*.eml").Length, 0)
                   Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
                   ' The timer is started before CmdSend, so its ticks can press Send on the mail
                   ' form once it is visible; the timer is stopped first so Send is pressed once.
                   AddHandler t.Tick, Sub()
                                          Dim d = Ui.Open(Of Mail_Frm)()
                                          If d Is Nothing OrElse Not d.Visible Then Exit Sub
                                          t.Stop()
                                          d.CmdSend.PerformClick()
                                      End Sub
                   t.Start()
                   f.CmdSend.PerformClick()
                   Ui.Until(Function() IO.Directory.GetFiles(box, "*.eml").Length > before, 30)
                   ' The newest file by last write time is read as this run's mail.
                   Dim mail = IO.File.ReadAllText(IO.Directory.GetFiles(box, "*.eml").OrderBy(Function(x) IO.File.GetLastWriteTime(x)).Last())
                   ' The recipient must be the branch's account PS2SUP, the subject INDENT and the
                   ' attachment named after voucher 9401.
                   Assert.Contains("To: buyer@ps2.test", mail)
                   Assert.Contains("Subject: INDENT", mail)
                   Assert.Contains("Order9401.pdf", mail)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_cancelled_GRN_takes_its_stock_and_purchase_voucher_back()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim g = GrnOf(m, "PS2-" & (Date.Now.Ticks Mod 100000000), 4)
                   Ui.AnswerYes = True
                   Try
                       g.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The GRN number is read and the form is closed before the cancel form is
                   ' opened.
                   Dim grn = g.LblGrn.Text
                   g.Close()
                   ' The ledger voucher is read before the cancel, so its later check does not
                   ' need rcthead to still have the row.
                   Dim lvn = Scalar("select rh_levn from rcthead where rh_grn = '" & grn & "' and rh_brcod = 'HO'")
                   Dim f = OpenFrom(Of GRNCancel)(m.GrnCancel)
                   f.txtBranch.Text = "HO"
                   TypeIn(f.TxtGrn, grn)
                   ' The supplier's name appears as soon as the GRN number is entered.
                   Assert.Equal("PS2 SUPPLIER", f.LblSupplier.Text)
                   Ui.AnswerYes = True
                   Try
                       f.BtnCancelGrn.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The cancel reports the GRN number in its message.
                   Assert.Equal("Grn No. " & grn & " Cancelled", Ui.LastMessage())
                   ' The stock row for the GRN falls back to 0, and no ledger row is left under
                   ' its voucher.
                   Assert.Equal("0", Scalar("select st_qty from stomas where st_cod = 'PS2P1' and st_vn = '" & grn & "' and st_brcod = 'HO'"))
                   Assert.Equal("0", Scalar("select count(*) from ledger where le_vtyp = '04' and le_vn = " & lvn))
                   ' A cancelled GRN is no longer found.
                   f.TxtGrn.Select()
                   f.TxtGrn.Text = grn
                   ' The refused box stays the form's active control (the window itself lost the X focus to
                   ' the message box before, so Leave's Focused can't tell).
                   Leave(f.TxtGrn)
                   ' The box must stay the active control and the message must say the number is
                   ' invalid.
                   Assert.Same(f.TxtGrn, f.ActiveControl)
                   Assert.Equal("Invalid Grn No.", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_PDT_count_sets_the_branchs_stock_and_keeps_the_codes_not_found()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The brush's stock is removed and written again at 10 on every run, so the
                   ' count starts from a known 10.
                   For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_prt) select 'PS2P4', 'PS2 BRUSH', 1, 4 where not exists (select 1 from promas where pm_cod = 'PS2P4')",
                                  "delete from stomas where st_cod = 'PS2P4'",
                                  "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt) select 'PS2P4', pm_id, 'HO', 10, 4 from promas where pm_cod = 'PS2P4'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of StockEntry)(m.PDTConversionToolStripMenuItem)
                   ' The voucher number is read before the update, because the saved rows are
                   ' looked up by it.
                   Dim vn = f.txtVouNo.Text
                   Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
                   AddHandler t.Tick, Sub()
                                          Dim d = Ui.Open(Of DataLoader)()
                                          If d Is Nothing OrElse Not d.Visible Then Exit Sub
                                          t.Stop()
                                          ' Three lines: 5 and then 1 of PS2P4, with an unknown
                                          ' code in between.
                                          Clipboard.SetText("PS2P4" & vbTab & "5" & vbCrLf & "PS2-NOSUCH" & vbTab & "2" & vbCrLf & "PS2P4" & vbTab & "1" & vbCrLf)
                                          d.BtnPaste.PerformClick()
                                          d.BtnOk.PerformClick()
                                      End Sub
                   t.Start()
                   f.BtnLoad.PerformClick()
                   ' The unknown code is the only row in DgvUn.
                   Assert.Equal(1, f.DgvUn.Rows.Count)
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal("Stock Updated", Ui.LastMessage())
                   ' The two PS2P4 lines add up: 5 + 1 = 6 replaces the old 10, and no row for the
                   ' unknown code is written to stomas.
                   Assert.Equal("6", Scalar("select sum(st_qty) from stomas where st_cod = 'PS2P4' and st_brcod = 'HO'"))
                   ' The count line keeps the stock as it stood before, 10, in sd_bqty.
                   Assert.Equal("10", Scalar("select sd_bqty from stkentrydet where sd_vn = " & vn & " and sd_brcod = 'HO' and sd_pc = 'PS2P4'"))
                   ' The code that was not found is stored with the voucher.
                   Assert.Equal("PS2-NOSUCH", Scalar("select su_code from stkentryun where su_vn = " & vn & " and su_brcod = 'HO'"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_pack_change_gives_the_product_its_new_pack_and_rates()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The product and its stock are deleted and written again, so it starts with
                   ' pack 1, buy rate 5 and 24 in stock.
                   For Each s In {"delete from stomas where st_cod = 'PS2P5'", "delete from promas where pm_cod = 'PS2P5'",
                                  "insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt) values ('PS2P5', 'PS2 SOAP BAR', 1, 5, 6)",
                                  "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_un) select 'PS2P5', pm_id, 'HO', 24, 5, 1 from promas where pm_cod = 'PS2P5'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of PackChange)(m.PackChangeToolStripMenuItem)
                   f.txtBranch.Text = "HO"
                   TypeIn(f.TxtPc, "PS2P5")
                   Assert.Equal("PS2 SOAP BAR", f.LblProduct.Text)
                   f.TxtNewPack.Text = "12"
                   ' With ChkRate ticked, the rates follow the pack: 5 × 12 = 60 in both promas
                   ' and stomas, while the stock stays 24.
                   f.ChkRate.Checked = True
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal("12", f.LblPack.Text)
                   Assert.Equal("60", Scalar("select pm_prt from promas where pm_cod = 'PS2P5'"))
                   Assert.Equal("60", Scalar("select st_prt from stomas where st_cod = 'PS2P5'"))
                   Assert.Equal("24", Scalar("select st_qty from stomas where st_cod = 'PS2P5'"))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Ticks the row's Sel box with a click on the box (the middle of its cell).</summary>
    Private Shared Sub Tick(r As DataGridViewRow)
        r.DataGridView.CurrentCell = r.Cells("Sel")
        ' cutOverflow False gives the whole cell rectangle even when the cell is partly off
        ' screen, and \ is integer division, so the click lands on a whole pixel at the centre.
        Dim c = r.DataGridView.GetCellDisplayRectangle(r.DataGridView.Columns("Sel").Index, r.Index, False)
        Click(r.DataGridView, c.X + c.Width \ 2, c.Y + c.Height \ 2)
    End Sub

    <Fact>
    Public Sub A_minus_batch_is_made_up_from_the_products_batches_in_stock()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The comb gets batches of 8 and −3; the brush gets only a −2 batch.
                   For Each s In {"delete from stomas where st_cod = 'PS2P6'", "insert into promas (pm_cod, pm_nm, pm_un) select 'PS2P6', 'PS2 COMB', 1 where not exists (select 1 from promas where pm_cod = 'PS2P6')",
                                  "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_rn) select 'PS2P6', pm_id, 'HO', q, r from promas, (values (8.0, 'PS2-A'), (-3.0, 'PS2-B')) v(q, r) where pm_cod = 'PS2P6'",
                                  "delete from stomas where st_cod = 'PS2P7'", "insert into promas (pm_cod, pm_nm, pm_un) select 'PS2P7', 'PS2 BRUSH', 1 where not exists (select 1 from promas where pm_cod = 'PS2P7')",
                                  "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_rn) select 'PS2P7', pm_id, 'HO', -2, 'PS2-C' from promas where pm_cod = 'PS2P7'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Minus)(m.MinusAdjustmentToolStripMenuItem)
                   TypeIn(f.txtBranch, "HO")
                   Dim row = f.DgvMinus.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Code").Value) = "PS2P6")
                   ' The row shows the minus batch (−3) and the product's total stock, 8 + (−3) =
                   ' 5.
                   Assert.Equal(-3.0, CDbl(row.Cells("Qty").Value))
                   Assert.Equal(5.0, CDbl(row.Cells("Stock").Value))
                   Tick(row)
                   ' A minus batch with no stock to take from is not adjusted, nor counted.
                   Tick(f.DgvMinus.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Code").Value) = "PS2P7"))
                   Ui.AnswerYes = True
                   Try
                       ' Both rows are ticked, but only the comb has stock elsewhere to take from.
                       Click(f.BtnAdjust)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' Only one batch is counted, because the brush has nothing to take from.
                   Assert.Equal("1 Batches Adjusted", Ui.LastMessage())
                   ' The −3 batch is brought to 0 and the 8 batch falls by 3 to 5, so the total
                   ' stays 5.
                   Assert.Equal("0", Scalar("select st_qty from stomas where st_cod = 'PS2P6' and st_rn = 'PS2-B'"))
                   Assert.Equal("5", Scalar("select st_qty from stomas where st_cod = 'PS2P6' and st_rn = 'PS2-A'"))
                   ' The adjusted product leaves the minus list.
                   Assert.DoesNotContain(f.DgvMinus.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("Code").Value) = "PS2P6")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_verified_bill_leaves_the_pending_invoices()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The receipt is deleted and written again, so it starts unverified, and it is
                   ' found by its bill number PS2-TRK.
                   For Each s In {"delete from rcthead where rh_grn = 'PS2-9501'",
                                  "insert into rcthead (rh_grn, rh_brcod, rh_dt, rh_bdt, rh_rn, rh_sup, rh_amt) values ('PS2-9501', 'HO', '2026-11-08', '2026-11-07', 'PS2-TRK', 'PS2SUP', 100)"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Tracking)(m.PurchaseApprovalToolStripMenuItem)
                   f.txtBranch.Text = "HO"
                   ' From and to are both the receipt's date, 2026-11-08.
                   f.DtpFr.Value = New Date(2026, 11, 8)
                   f.DtPto.Value = New Date(2026, 11, 8)
                   f.CmbOpt.SelectedIndex = 0
                   f.BtnOk.PerformClick()
                   Dim row = f.DgvGrn.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("BillNo").Value) = "PS2-TRK")
                   ' The Supplier column shows the account name, not the code PS2SUP.
                   Assert.Equal("PS2 SUPPLIER", CStr(row.Cells("Supplier").Value))
                   Tick(row)
                   Ui.AnswerYes = True
                   Try
                       Click(f.BtnVerify)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' Verifying sets rh_verify to 1 and drops the row from the grid.
                   Assert.Equal("1", Scalar("select rh_verify from rcthead where rh_grn = 'PS2-9501'"))
                   Assert.DoesNotContain(f.DgvGrn.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("BillNo").Value) = "PS2-TRK")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Firmwise_stock_shows_the_products_stock_in_each_branch_of_the_firm()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The two HO batches of 7 and 5 are written again on every run, after the old
                   ' stock is deleted.
                   For Each s In {"delete from stomas where st_cod = 'PS2P7'", "insert into promas (pm_cod, pm_nm, pm_un) select 'PS2P7', 'PS2 MUG', 1 where not exists (select 1 from promas where pm_cod = 'PS2P7')",
                                  "insert into stomas (st_cod, st_pmid, st_brcod, st_qty) select 'PS2P7', pm_id, 'HO', q from promas, (values (7.0), (5.0)) v(q) where pm_cod = 'PS2P7'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of GlobalStock)(m.FirmwiseStock)
                   TypeIn(f.TxtPc, "PS2P7")
                   f.BtnOk.PerformClick()
                   Dim t = CType(f.DgvStock.DataSource, DataTable)
                   ' Both batches of the same branch come out as one HO row.
                   Dim r = t.Select("BranchCode = 'HO'").Single()
                   Assert.Equal(m_sFirm, CStr(r("Firm")))
                   ' 7 + 5 = 12, both in the row and in the total.
                   Assert.Equal(12.0, CDbl(r("Stock")))
                   Assert.Equal(12.0, Val(f.LblTotal.Text))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_indent_is_suggested_from_the_periods_sales_over_the_stock()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The company, product, sales and stock are written so that only these sales
                   ' count: 12 + 8 = 20 in October, against 5 in stock.
                   For Each s In {"insert into commas (cm_cod, cm_nm) values ('PS2C', 'PS2 COMPANY') on conflict do nothing",
                                  "insert into promas (pm_cod, pm_nm, pm_un, pm_cc, pm_prt) select 'PS2P8', 'PS2 LAMP', 1, 'PS2C', 9 where not exists (select 1 from promas where pm_cod = 'PS2P8')",
                                  "delete from saldet where sd_pc = 'PS2P8'", "delete from stomas where st_cod = 'PS2P8'",
                                  "insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_no) values ('HO', 'PS2P8', '2026-10-10', 12, 'PS2-S1'), ('HO', 'PS2P8', '2026-10-20', 8, 'PS2-S2')",
                                  "insert into stomas (st_cod, st_pmid, st_brcod, st_qty) select 'PS2P8', pm_id, 'HO', 5 from promas where pm_cod = 'PS2P8'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Indent)(m.BranchIndentToolStripMenuItem)
                   f.CmdAddnew.PerformClick()
                   f.cmbList.SelectedIndex = 0
                   f.TxtCode.Text = "PS2C"
                   f.DtpDtf.Value = New Date(2026, 10, 1)
                   f.DtpDtt.Value = New Date(2026, 10, 31)
                   ' TxtInto is set to 30 before Create is pressed.
                   f.TxtInto.Text = "30"
                   f.BtnCreate.PerformClick()
                   ' Single finds the one grid row for PS2P8, starting from row 1.
                   Dim row = Enumerable.Range(1, f.KtFlex1.Rows - 1).Single(Function(i) f.KtFlex1.get_TextMatrix(i, 1) = "PS2P8")
                   Assert.Equal(20.0, Val(f.KtFlex1.get_TextMatrix(row, 4)))
                   Assert.Equal(5.0, Val(f.KtFlex1.get_TextMatrix(row, 5)))
                   ' Column 4 is the period's sales of 20, column 5 the stock of 5, and column 7
                   ' is 20 − 5 = 15.
                   Assert.Equal(15.0, Val(f.KtFlex1.get_TextMatrix(row, 7)))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_GRN_entry_prints_with_its_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   ' Three soaps are loaded and not saved before printing.
                   Dim f = GrnOf(m, "PS2-" & (Date.Now.Ticks Mod 100000000), 3)
                   f.SimpleButton1.PerformClick()
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Dim v = Ui.Open(Of Rpt_Viewer)()
                   ' A fresh file name for each run, so the wait for the file cannot match an
                   ' earlier export.
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "grn-" & Guid.NewGuid().ToString("N") & ".pdf")
                   Ui.SaveAs = file
                   ' The viewer's first tool strip is searched for the item whose text is Export.
                   v.CrptV.Controls.OfType(Of ToolStrip)().First().Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
                   Ui.Until(Function() IO.File.Exists(file))
                   ' The file is read as ASCII and must contain the product's name.
                   Assert.Contains("PS2 SOAP", IO.File.ReadAllText(file, Text.Encoding.ASCII))
                   v.Close()
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_purchase_return_entry_prints_with_its_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = ReturnOf(m, 1)
                   f.SimpleButton1.PerformClick()
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Dim v = Ui.Open(Of Rpt_Viewer)()
                   ' A fresh file name for each run, as in the GRN print.
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "pret-" & Guid.NewGuid().ToString("N") & ".pdf")
                   Ui.SaveAs = file
                   v.CrptV.Controls.OfType(Of ToolStrip)().First().Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
                   Ui.Until(Function() IO.File.Exists(file))
                   Assert.Contains("PS2 SHAMPOO", IO.File.ReadAllText(file, Text.Encoding.ASCII))
                   v.Close()
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_GRN_is_made_from_a_pending_purchase_order()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' Both tables for order 9701 are cleared in one statement before the order is
                   ' written again, with 7 soaps at rate 8.
                   For Each s In {"delete from lpodet where bi_vno = 9701; delete from lpohead where bi_vno = 9701",
                                  "insert into lpohead (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg) values (9701, 'HO', now(), 'PS2SUP', 'N')",
                                  "insert into lpodet (bi_vno, bi_sno, bi_pmcod, bi_qty, bi_frq, bi_rt, bi_disper) values (9701, 1, 'PS2P1', 7, 0, 8, 0)"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   ' Each box gets focus, its text and a Leave, in the order supplier, bill, then
                   ' order number.
                   For Each b In {New KeyValuePair(Of TextBox, String)(f.txtSupCode, "PS2SUP"), New KeyValuePair(Of TextBox, String)(f.txtBillNo, "PS2-L" & (Date.Now.Ticks Mod 100000000)),
                                  New KeyValuePair(Of TextBox, String)(f.TxtOrdno, "9701")}
                       ' Typed and left with Tab.
                       b.Key.Focus()
                       b.Key.Text = b.Value
                       Leave(b.Key)
                   Next
                   ' The three buttons are clicked in this order to bring the order's line into
                   ' the grid.
                   f.BtnReorder.PerformClick()
                   f.BtnToFlex2.PerformClick()
                   f.BtnLpoCon.PerformClick()
                   Assert.Equal("PS2P1", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal(7.0, Val(f.KtFlex1.get_TextMatrix(1, 4)))
                   ' 7 × 8 = 56.
                   Assert.Equal(56.0, Val(f.LblNet.Text))
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Dim grn = f.LblGrn.Text
                   Assert.False(String.IsNullOrEmpty(grn), String.Join(" | ", Ui.Messages))
                   ' Summed over the GRN's stock rows at HO, the 7 ordered must arrive.
                   Assert.Equal("7", Scalar("select sum(st_qty) from stomas where st_cod = 'PS2P1' and st_vn = '" & grn & "' and st_brcod = 'HO'"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_GRN_is_imported_from_another_branchs_transfer_and_leaves_the_pending_list()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   ' A six-digit suffix keeps the transfer number new on each run.
                   Dim no = "PS2T" & (Date.Now.Ticks Mod 1000000)
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The sending branch PS2B uses PS2SUP as its account, and the transfer goes to
                   ' HO with 4 soaps at 9, worth 36.
                   For Each s In {"insert into brmas (br_cod, br_nm, br_accod, br_prefix) select 'PS2B', 'PS2 BRANCH', 'PS2SUP', 'PB' where not exists (select 1 from brmas where br_cod = 'PS2B')",
                                  "insert into tfrhead (sh_no, sh_brcod, sh_dt, sh_cucod, sh_amt) values ('" & no & "', 'PS2B', current_date, 'HO', 36)",
                                  "insert into tfrdet (sd_shid, sd_slno, sd_pc, sd_pmid, sd_qty, sd_frq, sd_bun, sd_un, sd_srt, sd_mrp, sd_amt) select sh_id, 1, 'PS2P1', pm_id, 4, 0, 1, 1, 9, 12, 36 " &
                                  "from tfrhead, promas where sh_no = '" & no & "' and pm_cod = 'PS2P1'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   f.CmdImport.PerformClick()
                   Dim pend = CType(f.DgvPend.DataSource, DataTable)
                   ' The row index is found in the data table and then used as the grid row.
                   Dim i = pend.Rows.IndexOf(pend.Select("BillNo = '" & no & "'").Single())
                   f.DgvPend.CurrentCell = f.DgvPend.Rows(i).Cells("BillNo")
                   ClickCell(f.DgvPend, i, f.DgvPend.Columns("BillNo").Index, twice:=True)
                   Assert.Equal("PS2P1", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal(4.0, Val(f.KtFlex1.get_TextMatrix(1, 4)))
                   ' The GRN takes the branch's account as its supplier and the transfer number as
                   ' its bill.
                   Assert.Equal("PS2SUP", f.txtSupCode.Text)
                   Assert.Equal(no, f.txtBillNo.Text)
                   f.Btnsave.PerformClick()
                   ' The saved receipt header records trh_importtype '2' for the transfer's
                   ' number.
                   Assert.Equal("2", Scalar("select trh_importtype from trcthead where trh_rn = '" & no & "'"))
                   ' The list is loaded again to show that the saved transfer is no longer
                   ' pending.
                   f.CmdImport.PerformClick()
                   Assert.Empty(CType(f.DgvPend.DataSource, DataTable).Select("BillNo = '" & no & "'"))
                   f.Close()
                   ' The transfer was written without the stock its save makes at HO: it goes, so that the
                   ' stock reports see only the GRN's receipt.
                   For Each s In {"delete from tfrdet where sd_shid in (select sh_id from tfrhead where sh_no = '" & no & "')", "delete from tfrhead where sh_no = '" & no & "'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub Firmwise_stock_adds_the_stock_of_a_linked_firm_reached_through_its_service()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   For Each s In {"delete from stomas where st_cod = 'PS2P9'", "insert into promas (pm_cod, pm_nm, pm_un) select 'PS2P9', 'PS2 JUG', 1 where not exists (select 1 from promas where pm_cod = 'PS2P9')",
                                  "insert into stomas (st_cod, st_pmid, st_brcod, st_qty) select 'PS2P9', pm_id, 'HO', 4 from promas where pm_cod = 'PS2P9'",
                                  "insert into updmas (m_url, m_firmcod, m_yearcod) values ('" & m_URL & "', 1, 1)"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Try
                       Dim f = OpenFrom(Of GlobalStock)(m.FirmwiseStock)
                       TypeIn(f.TxtPc, "PS2P9")
                       f.BtnOk.PerformClick()
                       ' The linked firm is this one again, so its stock is counted twice.
                       Assert.Equal(8.0, Val(f.LblTotal.Text))
                       f.Close()
                   Finally
                       ' In Finally, every updmas row is deleted even when the check fails, so
                       ' later tests see no link.
                       Assert.True(Srv.fbUPDAquery(m_Constring, "delete from updmas", "", ""))
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub An_indent_line_shows_the_products_goods_in_transit_and_its_months_sales()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   ' Sales and transfer are dated m_Date, the date the indent works on.
                   Dim d = Format(m_Date, "yyyy-MM-dd")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' Earlier sales and transfer lines of the soap are deleted, so only these
                   ' count.
                   For Each s In {"delete from saldet where sd_pc = 'PS2P1'", "delete from tfrdet where sd_pc = 'PS2P1'",
                                  "insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_no) values ('HO', 'PS2P1', '" & d & "', 6, 'PS2-S9')",
                                  "insert into tfrhead (sh_no, sh_brcod, sh_dt, sh_cucod) values ('PS2G9', 'B2', '" & d & "', 'HO')",
                                  "insert into tfrdet (sd_shid, sd_pc, sd_qty) select max(sh_id), 'PS2P1', 3 from tfrhead where sh_no = 'PS2G9'"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Indent)(m.BranchIndentToolStripMenuItem)
                   f.CmdAddnew.PerformClick()
                   Cell(f.KtFlex1, 1, 1, "PS2P1")
                   Assert.Equal("PS2 SOAP", f.KtFlex1.get_TextMatrix(1, 2))
                   ' Column 6 holds the 3 in transit to HO, and column 11 the 6 sold.
                   Assert.Equal(3.0, Val(f.KtFlex1.get_TextMatrix(1, 6)))
                   Assert.Equal(6.0, Val(f.KtFlex1.get_TextMatrix(1, 11)))
                   f.Close()
               End Sub)
    End Sub
End Class
