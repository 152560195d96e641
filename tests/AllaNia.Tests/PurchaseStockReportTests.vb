Imports allaNia

''' <summary>Purchase and stock reports over rows the test writes through the program's client.</summary>
Public Class PurchaseStockReportTests
    ''' <summary>
    ''' Runs one SQL script through a new DBService client on the program's URL and connection
    ''' string, and fails the test with the script itself as message when fbUPDAquery returns False;
    ''' the tests call it before Ui.Run to lay out their rows.
    ''' </summary>
    Private Shared Sub Sql(s As String)
        ' The year's catalog is known once a company and year are chosen.
        If String.IsNullOrEmpty(m_Constring) Then Ui.Run(Sub() Ui.OpenLogin().Close())
        Dim Srv As New DBService.DBService
        Srv.Url = m_URL
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    <Fact>
    Public Sub Stock_adjustment_report_lists_the_posted_adjustment_lines()
        ' Deletes come before inserts so a rerun starts from the same rows. P940 has pm_un 6 and
        ' the line adjusts 2 packs plus 3 loose at rate 12, so the report is expected to show 2 ×
        ' 6 + 3 = 15 units worth 15 / 6 × 12 = 30.
        Sql("delete from adjdet where ad_vn = 940; delete from adjhead where ah_vn = 940; delete from promas where pm_cod = 'P940'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P940','ADJ OIL','GEN',6); insert into adjhead (ah_vn, ah_brcod, ah_dt, ah_flg, ah_billno) values (940, 'HO', '2026-07-08', 'Y', '940'); insert into adjdet (ad_vn, ad_brcod, ad_dt, ad_slno, ad_cod, ad_rate, ad_aqty, ad_alqty, ad_mqty, ad_mlqty) values (940, 'HO', '2026-07-08', 1, 'P940', 12, 2, 3, 0, 0)")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim f As New StkAdjListNew
                   f.MdiParent = m
                   f.Show()
                   ' July 2026 covers the adjustment dated 2026-07-08, and HO matches its
                   ' ah_brcod.
                   f.DtpFr.Value = New Date(2026, 7, 1)
                   f.DtPto.Value = New Date(2026, 7, 31)
                   f.txtBc.Text = "HO"
                   ' Messages are cleared so any message after OK comes from this report; the wait
                   ' ends on either a bound grid or a message, and the next assert fails with the
                   ' messages if one came.
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvAdj.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvAdj.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal("940", CStr(t.Rows(0)("ah_billno")))
                   Assert.Equal("ADJ OIL", CStr(t.Rows(0)("pm_nm")))
                   Assert.Equal(15.0, CDbl(t.Rows(0)("ad_netqty")))
                   Assert.Equal(30.0, CDbl(t.Rows(0)("ad_value")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Branch_stock_puts_each_branchs_stock_in_its_column()
        ' The on conflict clause keeps the BRS company insert from failing on a rerun. P930 gets
        ' HO rows of 7 and 2 and a B2 row of 3, so its one report row should read 7 + 2 = 9 under
        ' HO, 3 under B2 and 9 + 3 = 12 in Total.
        Sql("insert into commas (cm_cod, cm_nm) values ('BRS', 'BRANCH CO') on conflict do nothing; delete from stomas where st_cod = 'P930'; delete from promas where pm_cod = 'P930'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P930','BRANCH RICE','BRS',1); insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt) select 'P930', pm_id, b, q, 10 from promas, (values ('HO', 7.0), ('B2', 3.0), ('HO', 2.0)) v(b, q) where pm_cod='P930'")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim ds As New BranchwiseStock
                   ds.MdiParent = m
                   ds.Show()
                   Ui.Until(Function() ds.DgOrd.Rows.Count > 0)
                   ' Only the BRS company row is ticked, which keeps other companies' products out
                   ' and leaves P930 as the single expected row.
                   For Each r As DataGridViewRow In ds.DgOrd.Rows
                       r.Cells("Sel").Value = (CStr(r.Cells("code").Value) = "BRS")
                   Next
                   ds.BtnOk.PerformClick()
                   ' The wait is for the result to be bound, since the report may fill after the
                   ' click returns.
                   Ui.Until(Function() ds.GridControl1.DataSource IsNot Nothing)
                   Dim t = CType(ds.GridControl1.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal("P930", CStr(t.Rows(0)("Code")))
                   Assert.Equal(9.0, CDbl(t.Rows(0)("HO")))
                   Assert.Equal(3.0, CDbl(t.Rows(0)("B2")))
                   Assert.Equal(12.0, CDbl(t.Rows(0)("Total")))
                   ds.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Combo_ledger_lists_each_combo_sale_with_its_items()
        ' Combo CB1 holds 1 CI1 and 3 CI2, and sale S-CB1 sells 2 CB1 on 2026-10-04. The ledger is
        ' expected to give one row per combo item with the item quantity times the sale quantity:
        ' 2 × 1 = 2 for the mug and 2 × 3 = 6 for the tea.
        Sql("delete from saldet where sd_pc = 'CB1'; delete from combopack where co_pmcod = 'CB1'; delete from promas where pm_cod in ('CB1','CI1','CI2'); insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('CB1','GIFT BOX','GEN',1),('CI1','GIFT MUG','GEN',1),('CI2','GIFT TEA','GEN',1); insert into combopack (co_pmcod, co_srt) values ('CB1', 100); insert into combodet (cd_coid, cd_slno, cd_pmcod, cd_qty) select co_id, s, c, q from combopack, (values (1, 'CI1', 1.0), (2, 'CI2', 3.0)) v(s, c, q) where co_pmcod = 'CB1'; insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_no) values ('HO','CB1','2026-10-04',2,'S-CB1')")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim f As New ComboLedger
                   f.MdiParent = m
                   f.Show()
                   f.DtpFr.Value = New Date(2026, 10, 1)
                   f.DtPto.Value = New Date(2026, 10, 31)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvCombo.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvCombo.DataSource, DataTable)
                   ' The two rows are expected in item order, the mug first and the tea second,
                   ' both under sale S-CB1.
                   Assert.Equal(2, t.Rows.Count)
                   Assert.Equal("S-CB1", CStr(t.Rows(0)("sd_no")))
                   Assert.Equal(2.0, CDbl(t.Rows(0)("cd_qty")))
                   Assert.Equal("GIFT TEA", CStr(t.Rows(1)("cd_nm")))
                   Assert.Equal(6.0, CDbl(t.Rows(1)("cd_qty")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Logs in as ADMIN and shows a new ExpList inside the main form; both expiry tests start from
    ''' it.
    ''' </summary>
    Private Shared Function OpenExp() As ExpList
        Dim m = Ui.Login("ADMIN", "admin")
        Dim form As New ExpList
        form.MdiParent = m
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub Expiry_list_shows_the_suppliers_batches_expiring_in_the_dates()
        ' Batch EX-1 stores its expiry as the text 20-03-2027, which the report is expected to
        ' return as the date 2027-03-20 in st_expdt. S001 is not written here; its name BETA
        ' SUPPLIERS is expected from rows already in the database.
        Sql("delete from stomas where st_cod = 'P920'; delete from promas where pm_cod = 'P920'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P920','EXP SYRUP','GEN',1); insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_bn, st_exp, st_sup) select 'P920', pm_id, 'HO', 5, 40, 'EX-1', '20-03-2027', 'S001' from promas where pm_cod='P920'")
        Ui.Run(Sub()
                   Dim f = OpenExp()
                   f.DtpFr.Value = New Date(2027, 3, 1)
                   f.DtPto.Value = New Date(2027, 3, 31)
                   f.txtBc.Text = "HO"
                   ' OptSup with S001 limits the list to that supplier's batches, and March 2027
                   ' covers the 20th.
                   f.OptSup.Checked = True
                   f.TxtSup.Text = "S001"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvExp.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvExp.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal("P920", CStr(t.Rows(0)("pm_cod")))
                   Assert.Equal("EX-1", CStr(t.Rows(0)("st_bn")))
                   Assert.Equal(New Date(2027, 3, 20), CDate(t.Rows(0)("st_expdt")))
                   Assert.Equal("BETA SUPPLIERS", CStr(t.Rows(0)("ac_nm")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Expiry_list_refuses_a_from_date_after_the_to_date()
        Ui.Run(Sub()
                   Dim f = OpenExp()
                   ' A From date of 1 April after a To date of 1 March must be refused with the
                   ' message alone, leaving the grid empty.
                   f.DtpFr.Value = New Date(2027, 4, 1)
                   f.DtPto.Value = New Date(2027, 3, 1)
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() IsNot Nothing)
                   Assert.Equal("From date is after the To date", Ui.LastMessage())
                   Assert.Equal(0, f.DgvExp.Rows.Count)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Indent_report_lists_the_pending_indent_lines()
        ' The indent line is 6 at rate 4, so its value is 6 × 4 = 24, and the head's bi_flg N is
        ' expected to read as Pending.
        Sql("delete from brindentdet where bi_vno = 950; delete from brindent where bi_vno = 950; delete from promas where pm_cod = 'P950'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P950','INDENT SALT','GEN',1); insert into brindent (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg) values (950, 'HO', '2026-09-05', 'S001', 'N'); insert into brindentdet (bi_vno, bi_brcod, bi_sno, bi_pmcod, bi_qty, bi_rt) values (950, 'HO', 1, 'P950', 6, 4)")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim f As New IndentReport
                   f.MdiParent = m
                   f.Show()
                   f.DtpFr.Value = New Date(2026, 9, 1)
                   f.DtPto.Value = New Date(2026, 9, 30)
                   f.txtBc.Text = "HO"
                   ' With option 1 the pending line is listed; option 2 on the same dates is
                   ' expected to find nothing, as the message check below shows.
                   f.CmbOpt.SelectedIndex = 1
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvInd.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvInd.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal("INDENT SALT", CStr(t.Rows(0)("pm_nm")))
                   Assert.Equal("BETA SUPPLIERS", CStr(t.Rows(0)("ac_nm")))
                   Assert.Equal(24.0, CDbl(t.Rows(0)("bi_value")))
                   Assert.Equal("Pending", CStr(t.Rows(0)("bi_status")))
                   f.CmbOpt.SelectedIndex = 2
                   f.BtnOk.PerformClick()
                   ' Messages are not cleared before this second run, so the wait relies on the
                   ' first run having shown none, which the earlier assert confirms.
                   Ui.Until(Function() Ui.LastMessage() IsNot Nothing)
                   Assert.Equal("No records found", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Logs in as ADMIN and shows a new StockLedger inside the main form for the three ledger
    ''' tests.
    ''' </summary>
    Private Shared Function OpenLedger() As StockLedger
        Dim m = Ui.Login("ADMIN", "admin")
        Dim form As New StockLedger
        form.MdiParent = m
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub Stock_ledger_shows_opening_sales_and_running_balance()
        ' P990 holds 6 now and sold 3 on 2026-06-10. The opening for 1 June is expected as 6 + 3 =
        ' 9, and the sale row shows 3 issued, leaving 9 − 3 = 6.
        Sql("delete from saldet where sd_pc = 'P990'; delete from stomas where st_cod = 'P990'; delete from promas where pm_cod = 'P990'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P990','LEDGER INK','GEN',1); insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_dt) select pm_cod, pm_id, 'HO', 6, 5, '2026-04-01' from promas where pm_cod = 'P990'; insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_stid, sd_no, sd_srt) values ('HO','P990','2026-06-10',3,1,'S-990',9)")
        Ui.Run(Sub()
                   Dim f = OpenLedger()
                   f.DtpFr.Value = New Date(2026, 6, 1)
                   f.DtPto.Value = New Date(2026, 6, 30)
                   f.txtBc.Text = "HO"
                   f.TxtCode.Text = "P990"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvLed.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvLed.DataSource, DataTable)
                   Assert.Equal(2, t.Rows.Count)
                   Assert.Equal("Opening Stock", CStr(t.Rows(0)("Particulars")))
                   Assert.Equal(9.0, CDbl(t.Rows(0)("Balance")))
                   Assert.Equal("S-990", CStr(t.Rows(1)("VouNo")))
                   Assert.Equal(3.0, CDbl(t.Rows(1)("Issues")))
                   Assert.Equal(6.0, CDbl(t.Rows(1)("Balance")))
                   ' LblName is filled from the product's pm_nm once the code is looked up.
                   Assert.Equal("LEDGER INK", f.LblName.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Stock_ledger_shows_a_GRN_and_a_sale_after_the_opening()
        ' The stock row of 7 is dated inside June and tied to GRN G985 of 10 units, with a sale of
        ' 3 after it. The ledger is expected to open at 0, list the GRN with 10 received, and end
        ' at 7 after the sale, three rows in all.
        Sql("delete from saldet where sd_pc = 'P985'; delete from rctdet where rd_pc = 'P985'; delete from rcthead where rh_grn = 'G985'; delete from stomas where st_cod = 'P985'; delete from promas where pm_cod = 'P985'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P985','LEDGER GLUE','GEN',1); " &
            "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_dt, st_vn, st_tc) select pm_cod, pm_id, 'HO', 7, 5, '2026-06-05', 'G985', 'GR' from promas where pm_cod = 'P985'; " &
            "insert into rcthead (rh_grn, rh_brcod, rh_dt, rh_sup) values ('G985', 'HO', '2026-06-05', 'S001'); " &
            "insert into rctdet (rd_rhid, rd_grn, rd_brcod, rd_dt, rd_sno, rd_pc, rd_qty, rd_bun, rd_stid) select rh_id, 'G985', 'HO', '2026-06-05', 1, 'P985', 10, 1, (select st_id from stomas where st_cod = 'P985') from rcthead where rh_grn = 'G985'; " &
            "insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_stid, sd_no, sd_srt) select 'HO', 'P985', '2026-06-10', 3, st_id, 'S-985', 9 from stomas where st_cod = 'P985'")
        Ui.Run(Sub()
                   Dim f = OpenLedger()
                   f.DtpFr.Value = New Date(2026, 6, 1)
                   f.DtPto.Value = New Date(2026, 6, 30)
                   f.txtBc.Text = "HO"
                   f.TxtCode.Text = "P985"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvLed.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvLed.DataSource, DataTable)
                   Assert.Equal(3, t.Rows.Count)
                   Assert.Equal(0.0, CDbl(t.Rows(0)("Balance")))
                   Assert.Equal("GRN", CStr(t.Rows(1)("Particulars")))
                   Assert.Equal(10.0, CDbl(t.Rows(1)("Receipts")))
                   Assert.Equal("S-985", CStr(t.Rows(2)("VouNo")))
                   Assert.Equal(7.0, CDbl(t.Rows(2)("Balance")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Stock_ledger_asks_for_a_product_code()
        Ui.Run(Sub()
                   Dim f = OpenLedger()
                   ' An empty code must stop the report with the prompt instead of running it.
                   f.TxtCode.Text = ""
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() IsNot Nothing)
                   Assert.Equal("Enter the product code", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Stock_movement_shows_the_share_of_stock_sold()
        ' Stock 6 with a June sale of 2 gives an opening of 6 + 2 = 8 for 1 June, issues of 2, a
        ' closing of 8 − 2 = 6, and a moved share of 2 / 8 × 100 = 25.
        Sql("insert into commas (cm_cod, cm_nm) values ('MOV', 'MOVE CO') on conflict do nothing; delete from saldet where sd_pc = 'P995'; delete from stomas where st_cod = 'P995'; delete from promas where pm_cod = 'P995'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P995','MOVE CUP','MOV',1); insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_dt) select pm_cod, pm_id, 'HO', 6, 5, '2026-04-01' from promas where pm_cod = 'P995'; insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_stid, sd_no, sd_srt) values ('HO','P995','2026-06-10',2,1,'S-995',9)")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim f As New StockMovement
                   f.MdiParent = m
                   f.Show()
                   f.DtpFr.Value = New Date(2026, 6, 1)
                   f.DtPto.Value = New Date(2026, 6, 30)
                   f.txtBc.Text = "HO"
                   ' cmbList index 0 with the code MOV chooses the company written above.
                   f.cmbList.SelectedIndex = 0
                   f.TxtCode.Text = "MOV"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvMov.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvMov.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal(8.0, CDbl(t.Rows(0)("opqty")))
                   Assert.Equal(2.0, CDbl(t.Rows(0)("issqty")))
                   Assert.Equal(6.0, CDbl(t.Rows(0)("clqty")))
                   Assert.Equal(25.0, CDbl(t.Rows(0)("movper")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Non_moving_items_lists_the_stocked_products_unsold_since_the_cutoff()
        ' Both lamps hold 4, and only P971 has a sale, on 2026-06-20. With 30 June and 29 days,
        ' that sale falls inside the days counted, so only P970 is expected, followed by a Total
        ' row.
        Sql("insert into commas (cm_cod, cm_nm) values ('NMV', 'NONMOVE CO') on conflict do nothing; delete from saldet where sd_pc in ('P970','P971'); delete from stomas where st_cod in ('P970','P971'); delete from promas where pm_cod in ('P970','P971'); insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P970','IDLE LAMP','NMV',1),('P971','BUSY LAMP','NMV',1); insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_dt) select pm_cod, pm_id, 'HO', 4, 25, '2026-04-01' from promas where pm_cod in ('P970','P971'); insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty) values ('HO','P971','2026-06-20',1)")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   ' The screen is opened from its menu item, and the wait finds it through
                   ' Ui.Open.
                   m.NonMovingItemsToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of Nonmov)() IsNot Nothing)
                   Dim f = Ui.Open(Of Nonmov)()
                   f.DtpDtf.Value = New Date(2026, 6, 30)
                   f.TxtNod.Text = "29"
                   f.TxtBranch.Text = "HO"
                   f.OptCom.Checked = True
                   f.TxtLoc.Text = "NMV"
                   f.cmdSave.PerformClick()
                   Ui.Until(Function() f.RptView.DataSource IsNot Nothing)
                   Dim t = CType(f.RptView.DataSource, DataTable)
                   Assert.Equal(2, t.Rows.Count)
                   Assert.Equal("P970", CStr(t.Rows(0)("s_pc")))
                   Assert.Equal("NONMOVE CO", CStr(t.Rows(0)("s_cmnm")))
                   Assert.Equal("Total", CStr(t.Rows(1)("s_pc")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Non_moving_items_shows_the_search_list_once_for_F3_in_the_code_box()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   m.NonMovingItemsToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of Nonmov)() IsNot Nothing)
                   Dim f = Ui.Open(Of Nonmov)()
                   Click(f.OptCom)
                   f.TxtLoc.Select()
                   ' Each search list that shows is counted and a company picked from it with Enter.
                   Dim lists As New List(Of Search_FrmNew)
                   ' A Windows Forms timer ticks on the UI thread through the message loop, so it
                   ' can reach a search list opened during the F3 key press below.
                   Dim pick As New System.Windows.Forms.Timer With {.Interval = 200}
                   AddHandler pick.Tick, Sub()
                                             Dim s = Ui.Open(Of Search_FrmNew)()
                                             ' The Contains check keeps a list that stays open
                                             ' across ticks from being counted again, and a list
                                             ' without rows is left until it has some.
                                             If s Is Nothing OrElse Not s.Visible OrElse s.DgvSearch.RowCount = 0 OrElse lists.Contains(s) Then Return
                                             lists.Add(s)
                                             ' Enter goes to the DataGridView inside GridControl1
                                             ' after focusing it, so the pick is made from the
                                             ' list's own grid.
                                             Dim v = s.GridControl1.Controls.OfType(Of DataGridView)().First()
                                             v.Focus()
                                             Key(v, Keys.Enter)
                                         End Sub
                   pick.Start()
                   ' The timer starts before F3 and stops after it, so only lists shown during
                   ' this key press count; the asserts then require a code in the box and exactly
                   ' one list.
                   Key(f.TxtLoc, Keys.F3)
                   pick.Stop()
                   Assert.NotEqual("", Trim(f.TxtLoc.Text))
                   Assert.Equal(1, lists.Count)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Purchase_register_billwise_shows_heads_and_supplier()
        ' Purchase voucher 901 has S001 at 550 with le_trn -1 and CASH 500 and BANK1 50 with
        ' le_trn 1. The bill-wise register is expected to put 500 and 50 in columns named after
        ' those heads, 550 in Net and S001 as BETA SUPPLIERS.
        Sql("delete from ledger where le_vtyp in ('04','06') and le_vn = 901; insert into ledger (le_vtyp, le_vn, le_sn, le_dt, le_cod, le_acid, le_tc, le_trn, le_amt, le_rn, le_bc) values ('04',901,0,'2026-05-03','S001',4,'2',-1,550,'PB-901','HO'),('04',901,1,'2026-05-03','CASH',1,'1',1,500,'PB-901','HO'),('04',901,2,'2026-05-03','BANK1',2,'1',1,50,'PB-901','HO')")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   m.Purchaseregsiter.PerformClick()
                   Ui.Until(Function() Ui.Open(Of AcPurRegNew)() IsNot Nothing)
                   Dim f = Ui.Open(Of AcPurRegNew)()
                   f.MskDtf.Value = New Date(2026, 5, 1)
                   f.MskDtt.Value = New Date(2026, 5, 31)
                   f.txtBc.Text = "HO"
                   f.OptBill.Checked = True
                   f.BtnOk.PerformClick()
                   ' The wait is on the view's row count; the first row of the bound table holds
                   ' the bill PB-901.
                   Ui.Until(Function() f.GridView1.RowCount > 0)
                   Dim dt = CType(f.GridControl1.DataSource, DataTable)
                   Dim r = dt.Rows(0)
                   Assert.Equal("PB-901", CStr(r("BillNo")))
                   Assert.Equal("BETA SUPPLIERS", CStr(r("Supplier")))
                   Assert.Equal(500.0, CDbl(r("CASH")))
                   Assert.Equal(50.0, CDbl(r("BANK1")))
                   Assert.Equal(550.0, CDbl(r("Net")))
                   f.Close()
               End Sub)
    End Sub
    <Fact>
    Public Sub Purchase_return_register_datewise_sums_the_credited_heads()
        ' Return voucher 902 turns the signs round: S001 at 330 with le_trn 1, CASH 300 and BANK1
        ' 30 with le_trn -1. The register is expected to show 300 under CASH and 330 as Net, with
        ' OptBill chosen here too.
        Sql("delete from ledger where le_vtyp = '06' and le_vn = 902; insert into ledger (le_vtyp, le_vn, le_sn, le_dt, le_cod, le_acid, le_tc, le_trn, le_amt, le_rn, le_bc) values ('06',902,0,'2026-06-04','S001',4,'1',1,330,'PR-902','HO'),('06',902,1,'2026-06-04','CASH',1,'2',-1,300,'PR-902','HO'),('06',902,2,'2026-06-04','BANK1',2,'2',-1,30,'PR-902','HO')")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   m.PurchaseRegturnREg.PerformClick()
                   Ui.Until(Function() Ui.Open(Of AcPretRegNew)() IsNot Nothing)
                   Dim f = Ui.Open(Of AcPretRegNew)()
                   f.MskDtf.Value = New Date(2026, 6, 1)
                   f.MskDtt.Value = New Date(2026, 6, 30)
                   f.txtBc.Text = "HO"
                   f.OptBill.Checked = True
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.GridView1.RowCount > 0)
                   Dim r = CType(f.GridControl1.DataSource, DataTable).Rows(0)
                   Assert.Equal("BETA SUPPLIERS", CStr(r("Supplier")))
                   Assert.Equal(300.0, CDbl(r("CASH")))
                   Assert.Equal(330.0, CDbl(r("Net")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Purchase_register_of_an_empty_period_says_no_records()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   m.Purchaseregsiter.PerformClick()
                   Ui.Until(Function() Ui.Open(Of AcPurRegNew)() IsNot Nothing)
                   Dim f = Ui.Open(Of AcPurRegNew)()
                   ' 1 to 2 December 2026 holds none of the ledger rows these tests write, so the
                   ' register is expected to answer with the message.
                   f.MskDtf.Value = New Date(2026, 12, 1)
                   f.MskDtt.Value = New Date(2026, 12, 2)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() IsNot Nothing)
                   Assert.Equal("No records found", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Stock_statement_shows_opening_issues_and_closing()
        ' P980 holds 7 now and sold 2 in June and 1 in July, each at 9. For June the opening is 7
        ' + 2 + 1 = 10, sales 2 worth 2 × 9 = 18, and closing 10 − 2 = 8 worth 8 × 5 = 40 at the
        ' purchase rate.
        Sql("insert into commas (cm_cod, cm_nm) values ('STS', 'STATEMENT CO') on conflict do nothing; delete from saldet where sd_pc = 'P980'; delete from stomas where st_cod = 'P980'; delete from promas where pm_cod = 'P980'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un, pm_prt) values ('P980','STMT PEN','STS',1,5); insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_dt) select pm_cod, pm_id, 'HO', 7, 5, '2026-04-01' from promas where pm_cod = 'P980'; insert into saldet (sd_brcod, sd_pc, sd_dt, sd_qty, sd_stid, sd_no, sd_srt) values ('HO','P980','2026-06-10',2,1,'S-980',9),('HO','P980','2026-07-10',1,1,'S-981',9)")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   m.StockStatementToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of StockStatementNEW)() IsNot Nothing)
                   Dim f = Ui.Open(Of StockStatementNEW)()
                   Ui.Until(Function() f.DgOrd.Rows.Count > 0)
                   ' The Sel column must exist before companies can be ticked; only STS is ticked
                   ' so the single row is P980.
                   Assert.True(f.DgOrd.Columns.Contains("Sel"), "Sel column not shown")
                   For Each r As DataGridViewRow In f.DgOrd.Rows
                       r.Cells("Sel").Value = (CStr(r.Cells("code").Value) = "STS")
                   Next
                   f.DtpFr.Value = New Date(2026, 6, 1)
                   f.DtPto.Value = New Date(2026, 6, 30)
                   f.txtBc.Text = "HO"
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.GridControl1.DataSource IsNot Nothing)
                   Dim t = CType(f.GridControl1.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal("P980", CStr(t.Rows(0)("Code")))
                   Assert.Equal(10.0, CDbl(t.Rows(0)("OpStock")))
                   Assert.Equal(2.0, CDbl(t.Rows(0)("Sales")))
                   Assert.Equal(18.0, CDbl(t.Rows(0)("SalesValue")))
                   Assert.Equal(8.0, CDbl(t.Rows(0)("ClStock")))
                   Assert.Equal(40.0, CDbl(t.Rows(0)("ClValue")))
                   ' The product's name shows beside its hidden code and HSN columns.
                   Dim g = f.GridControl1.Controls.OfType(Of DataGridView)().First()
                   Ui.Until(Function() g.Rows.Count > 0)
                   ' The name column is found by its header Particulars and its formatted values
                   ' are searched, so the check does not depend on where the column sits.
                   Dim name = g.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = "Particulars")
                   Assert.Contains("STMT PEN", g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(name.Index).FormattedValue)))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Batchwise_stock_lists_the_batches_of_the_ticked_company()
        ' Batch BT-1 holds 8 at purchase rate 25 and sale rate 30; the expected value 8 × 25 = 200
        ' uses the purchase rate. The date 30 April comes after the stock date of 2 April.
        Sql("insert into commas (cm_cod, cm_nm) values ('BTC', 'BATCH CO') on conflict do nothing; delete from stomas where st_cod = 'P910'; delete from promas where pm_cod = 'P910'; insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P910','BATCH TEA','BTC',1); insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_srt, st_bn, st_exp, st_dt) select 'P910', pm_id, 'HO', 8, 25, 30, 'BT-1', '2027/06', '2026-04-02' from promas where pm_cod='P910'")
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim ds As New BatchstockNew
                   ds.MdiParent = m
                   ds.Show()
                   Ui.Until(Function() ds.DgOrd.Rows.Count > 0)
                   For Each r As DataGridViewRow In ds.DgOrd.Rows
                       ' Ticking only BTC keeps the result to batch BT-1 under group BATCH CO.
                       r.Cells("Sel").Value = (CStr(r.Cells("code").Value) = "BTC")
                   Next
                   ds.DtpFr.Value = New Date(2026, 4, 30)
                   ds.txtBc.Text = "HO"
                   ds.BtnOk.PerformClick()
                   Ui.Until(Function() ds.GridControl1.DataSource IsNot Nothing)
                   Dim t = CType(ds.GridControl1.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal("BATCH CO", CStr(t.Rows(0)("GroupName")))
                   Assert.Equal("BT-1", CStr(t.Rows(0)("BatchNo")))
                   Assert.Equal(8.0, CDbl(t.Rows(0)("Stock")))
                   Assert.Equal(200.0, CDbl(t.Rows(0)("Value")))
                   ds.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Batchwise_stock_with_nothing_ticked_says_no_records()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim ds As New BatchstockNew
                   ds.MdiParent = m
                   ds.Show()
                   Ui.Until(Function() ds.DgOrd.Rows.Count > 0)
                   ' Clearing ChkSel is expected to untick every company, so OK has nothing to
                   ' list.
                   ds.ChkSel.Checked = False
                   Ui.Messages.Clear()
                   ds.BtnOk.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() IsNot Nothing)
                   Assert.Equal("No records found", Ui.LastMessage())
                   ds.Close()
               End Sub)
    End Sub
End Class
