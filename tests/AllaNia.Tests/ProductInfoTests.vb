Imports allaNia

''' <summary>Inventory > Product Info (Pquery): a product's master and rates on its code.</summary>
Public Class ProductInfoTests
    ''' <summary>
    ''' Adds product T15Q with rates 24 and 18 unless a row with that code already exists, so every
    ''' test can call it and repeated runs reuse the row; the statement is the assert's message, so
    ''' a refused insert shows its SQL.
    ''' </summary>
    Private Shared Sub Seed()
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Dim s = "insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_prt) select 'T15Q', 'T15 QUERY INK', 1, 24, 18 where not exists (select 1 from promas where pm_cod = 'T15Q')"
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    ''' <summary>
    ''' The asserts tie pm_srt to txtmrp and pm_prt to txtbyrate: the seeded 24 and 18 must show in
    ''' those boxes.
    ''' </summary>
    <Fact>
    Public Sub A_product_s_code_shows_its_name_and_rates_and_an_empty_code_is_held()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of Pquery)(m.ProductInfoToolStripMenuItem)
                   ' TypeIn must return True for an empty code and False for the seeded one; the
                   ' name and rates are read only after the code is taken.
                   Assert.True(TypeIn(f.txtcode, ""))
                   Assert.False(TypeIn(f.txtcode, "T15Q"))
                   Assert.Equal("T15 QUERY INK", f.LblProduct.Text.Trim())
                   Assert.Equal(24.0, Val(f.txtmrp.Text))
                   Assert.Equal(18.0, Val(f.txtbyrate.Text))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_product_s_purchase_and_sales_tabs_and_stock_ledger_show_its_GRNs_and_bills()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   ' The working date goes into the SQL as a yyyy-MM-dd literal, so the GRN and
                   ' the bill fall in the month that the report rows are keyed on.
                   Dim d = Format(m_Date, "yyyy-MM-dd")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' Seeds stock of 7 at HO, GRN T15G1 of 10 units worth 180, and bill T15S1 of 3
                   ' units at 24, which is 72. Each insert is guarded by not exists. Each detail
                   ' row takes its header's id and date by selecting from the header just written,
                   ' so the headers must go in first.
                   For Each s In {"insert into stomas (st_cod, st_pmid, st_brcod, st_qty) select 'T15Q', pm_id, 'HO', 7 from promas where pm_cod = 'T15Q' and not exists (select 1 from stomas where st_cod = 'T15Q')",
                                  "insert into rcthead (rh_grn, rh_brcod, rh_dt, rh_rn, rh_sup) select 'T15G1', 'HO', '" & d & "', 'T15B1', 'C001' where not exists (select 1 from rcthead where rh_grn = 'T15G1')",
                                  "insert into rctdet (rd_rhid, rd_grn, rd_brcod, rd_dt, rd_pc, rd_qty, rd_tot) select rh_id, 'T15G1', 'HO', rh_dt, 'T15Q', 10, 180 from rcthead where rh_grn = 'T15G1' and not exists (select 1 from rctdet where rd_grn = 'T15G1')",
                                  "insert into salhead (sh_no, sh_brcod, sh_dt, sh_cucod, sh_amt) select 'T15S1', 'HO', '" & d & "', 'C001', 72 where not exists (select 1 from salhead where sh_no = 'T15S1')",
                                  "insert into saldet (sd_shid, sd_brcod, sd_no, sd_dt, sd_slno, sd_pc, sd_stid, sd_qty, sd_srt, sd_amt) select sh_id, 'HO', 'T15S1', sh_dt, 1, 'T15Q', (select min(st_id) from stomas where st_cod = 'T15Q'), 3, 24, 72 " &
                                  "from salhead where sh_no = 'T15S1' and not exists (select 1 from saldet where sd_no = 'T15S1')"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Pquery)(m.ProductInfoToolStripMenuItem)
                   TypeIn(f.txtcode, "T15Q")
                   ' Report rows are labelled with the month's full name, a space and the year;
                   ' the label is built the same way here to find this month's row.
                   Dim month = MonthName(m_Date.Month) & " " & m_Date.Year
                   Click(f.BtnRct)
                   ' Single fails the test if the month has no row or has more than one.
                   Dim r = CType(f.DgvRpt.DataSource, DataTable).Select("Month = '" & month & "'").Single()
                   ' Amounts come back formatted with thousands separators, so the commas are
                   ' removed before Val reads the number.
                   Assert.Equal(180.0, Val(Replace(CStr(r("Purchase")), ",", "")))
                   Click(f.BtnSales)
                   r = CType(f.DgvRpt.DataSource, DataTable).Select("Month = '" & month & "'").Single()
                   Assert.Equal(72.0, Val(Replace(CStr(r("Sales")), ",", "")))
                   Click(f.BtnPrint)
                   Dim l = CType(GridSource(f), DataTable)
                   ' In the stock ledger the bill shows under GrnNo with an issue of 3, and the
                   ' last row's balance equals the 7 units seeded in stock.
                   Assert.Equal(3.0, CDbl(l.Select("GrnNo = 'T15S1'").Single()("Issue")))
                   Assert.Equal(7.0, CDbl(l.Rows(l.Rows.Count - 1)("Balance")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub G_P_lists_the_products_sales_with_their_profit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   ' The delete of bills T15G1 and T15G2 also clears this test's own bills from an
                   ' earlier run, so the plain insert can run again.
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The other test's stock, GRN and bill of T15Q go with its bill lines, so that no stock is left that its movements don't explain.
                   For Each s In {"delete from saldet where sd_pc = 'T15Q'", "delete from salhead where sh_no in ('T15G1', 'T15G2')",
                                  "delete from stomas where st_cod = 'T15Q'", "delete from rctdet where rd_pc = 'T15Q'",
                                  "insert into salhead (sh_no, sh_dt, sh_brcod, sh_amt, sh_flg) values ('T15G1', '2026-08-03', 'HO', 48, ''), ('T15G2', '2026-08-04', 'HO', 24, 'C')",
                                  "insert into saldet (sd_shid, sd_brcod, sd_no, sd_dt, sd_pc, sd_qty, sd_bun, sd_un, sd_amt, sd_lcost) select sh_id, 'HO', sh_no, sh_dt, 'T15Q', sh_amt / 24, 1, 1, sh_amt, 18 from salhead where sh_no in ('T15G1', 'T15G2')"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Pquery)(m.ProductInfoToolStripMenuItem)
                   TypeIn(f.txtcode, "T15Q")
                   Click(f.BtnGp)
                   Ui.Until(Function() f.DgvRpt.Rows.Count > 0)
                   ' The grid's new-row placeholder is dropped so that Assert.Single counts data
                   ' rows only.
                   Dim r = f.DgvRpt.Rows.Cast(Of DataGridViewRow)().Where(Function(x) Not x.IsNewRow).ToList()
                   ' Only bill T15G1 may be listed, so the bill flagged C is left out. Its
                   ' quantity is 48 / 24 = 2 at a cost of 18 each, so the profit is 48 - 36 = 12
                   ' and the percentage is 12 / 48 = 25.
                   Assert.Single(r)
                   Assert.Equal("T15G1", CStr(r(0).Cells("No").Value).Trim())
                   Assert.Equal(48.0, Val(CStr(r(0).Cells("SaleS").Value).Replace(",", "")))
                   Assert.Equal(12.0, Val(CStr(r(0).Cells("GP").Value).Replace(",", "")))
                   Assert.Equal(25.0, Val(CStr(r(0).Cells("Avg.Percent").Value)))
                   f.Close()
               End Sub)
    End Sub
End Class
