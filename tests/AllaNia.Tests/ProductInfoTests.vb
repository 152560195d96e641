Imports System.ComponentModel
Imports allaNia

''' <summary>Inventory > Product Info (Pquery): a product's master and rates on its code.</summary>
Public Class ProductInfoTests
    Private Shared Sub Seed()
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Dim s = "insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_prt) select 'T15Q', 'T15 QUERY INK', 1, 24, 18 where not exists (select 1 from promas where pm_cod = 'T15Q')"
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    <Fact>
    Public Sub A_product_s_code_shows_its_name_and_rates_and_an_empty_code_is_held()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of Pquery)(m.ProductInfoToolStripMenuItem)
                   Dim e As New CancelEventArgs()
                   f.txtcode.Text = ""
                   Call_(f, "txtcode_Validating", f.txtcode, e)
                   Assert.True(e.Cancel)
                   f.txtcode.Text = "T15Q"
                   e = New CancelEventArgs()
                   Call_(f, "txtcode_Validating", f.txtcode, e)
                   Assert.False(e.Cancel)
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
                   Dim d = Format(m_Date, "yyyy-MM-dd")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   For Each s In {"insert into stomas (st_cod, st_pmid, st_brcod, st_qty) select 'T15Q', pm_id, 'HO', 7 from promas where pm_cod = 'T15Q' and not exists (select 1 from stomas where st_cod = 'T15Q')",
                                  "insert into rcthead (rh_grn, rh_brcod, rh_dt, rh_rn, rh_sup) select 'T15G1', 'HO', '" & d & "', 'T15B1', 'C001' where not exists (select 1 from rcthead where rh_grn = 'T15G1')",
                                  "insert into rctdet (rd_rhid, rd_grn, rd_brcod, rd_dt, rd_pc, rd_qty, rd_tot) select rh_id, 'T15G1', 'HO', rh_dt, 'T15Q', 10, 180 from rcthead where rh_grn = 'T15G1' and not exists (select 1 from rctdet where rd_grn = 'T15G1')",
                                  "insert into salhead (sh_no, sh_brcod, sh_dt, sh_cucod, sh_amt) select 'T15S1', 'HO', '" & d & "', 'C001', 72 where not exists (select 1 from salhead where sh_no = 'T15S1')",
                                  "insert into saldet (sd_shid, sd_brcod, sd_no, sd_dt, sd_slno, sd_pc, sd_stid, sd_qty, sd_srt, sd_amt) select sh_id, 'HO', 'T15S1', sh_dt, 1, 'T15Q', (select min(st_id) from stomas where st_cod = 'T15Q'), 3, 24, 72 " &
                                  "from salhead where sh_no = 'T15S1' and not exists (select 1 from saldet where sd_no = 'T15S1')"}
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   Dim f = OpenFrom(Of Pquery)(m.ProductInfoToolStripMenuItem)
                   f.txtcode.Text = "T15Q"
                   Call_(f, "txtcode_Validating", f.txtcode, New CancelEventArgs())
                   Dim month = MonthName(m_Date.Month) & " " & m_Date.Year
                   f.BtnRct.PerformClick()
                   Dim r = CType(f.DgvRpt.DataSource, DataTable).Rows(0)
                   Assert.Equal(month, CStr(r("Month")))
                   Assert.Equal(180.0, Val(Replace(CStr(r("Purchase")), ",", "")))
                   f.BtnSales.PerformClick()
                   r = CType(f.DgvRpt.DataSource, DataTable).Rows(0)
                   Assert.Equal(month, CStr(r("Month")))
                   Assert.Equal(72.0, Val(Replace(CStr(r("Sales")), ",", "")))
                   ' Clicking the button takes the focus from the code box first, as the mouse does.
                   f.BtnPrint.Focus()
                   f.BtnPrint.PerformClick()
                   Dim l = CType(GridSource(f), DataTable)
                   Assert.Equal(3.0, CDbl(l.Select("GrnNo = 'T15S1'").Single()("Issue")))
                   Assert.Equal(7.0, CDbl(l.Rows(l.Rows.Count - 1)("Balance")))
                   f.Close()
               End Sub)
    End Sub

End Class
