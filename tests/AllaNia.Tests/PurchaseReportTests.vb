Imports allaNia

''' <summary>Purchase order, adhoc and purchase registers over rows the test writes through the program's client.</summary>
Public Class PurchaseReportTests
    Private Shared Sub Sql(s As String)
        If String.IsNullOrEmpty(m_Constring) Then Ui.Run(Sub() Ui.OpenLogin().Close())
        Dim Srv As New DBService.DBService
        Srv.Url = m_URL
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    <Fact>
    Public Sub Pending_purchase_order_lists_the_pending_order_lines()
        Sql("delete from lpodet where bi_vno in (9601, 9602); delete from lpohead where bi_vno in (9601, 9602); delete from promas where pm_cod = 'PR2O1'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('PR2O1','ORDER SUGAR','GEN',1); " &
            "insert into lpohead (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg, bi_no) values (9601, 'HO', '2026-08-05', 'S001', 'N', null), (9602, 'HO', '2026-08-06', 'S001', 'A', '9602'); " &
            "insert into lpodet (bi_vno, bi_sno, bi_pmcod, bi_qty, bi_frq, bi_rt) values (9601, 1, 'PR2O1', 5, 1, 8), (9602, 1, 'PR2O1', 2, 0, 8)")
        Ui.Run(Sub()
                   Dim m = T2.Admin()
                   m.PendingPurchaseOrderToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of PendPuOrd)() IsNot Nothing)
                   Dim f = Ui.Open(Of PendPuOrd)()
                   f.DtpFr.Value = New Date(2026, 8, 1)
                   f.DtPto.Value = New Date(2026, 8, 31)
                   f.txtBc.Text = "HO"
                   Ui.Messages.Clear()
                   f.BtnOk.PerformClick()
                   Ui.Until(Function() f.DgvOrd.DataSource IsNot Nothing OrElse Ui.LastMessage() IsNot Nothing)
                   Assert.True(Ui.LastMessage() Is Nothing, String.Join(" | ", Ui.Messages))
                   Dim t = CType(f.DgvOrd.DataSource, DataTable)
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal(9601, CInt(t.Rows(0)("bi_vno")))
                   Assert.Equal("ORDER SUGAR", CStr(t.Rows(0)("pm_nm")))
                   Assert.Equal("BETA SUPPLIERS", CStr(t.Rows(0)("ac_nm")))
                   Assert.Equal(40.0, CDbl(t.Rows(0)("bi_amt")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Pending_purchase_order_refuses_a_from_date_after_the_to_date()
        Ui.Run(Sub()
                   Dim m = T2.Admin()
                   m.PendingPurchaseOrderToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of PendPuOrd)() IsNot Nothing)
                   Dim f = Ui.Open(Of PendPuOrd)()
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
        Sql("delete from stomas where st_cod = 'PR2A1'; delete from promas where pm_cod = 'PR2A1'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('PR2A1','ADHOC GHEE','GEN',2); " &
            "insert into stomas (st_cod, st_brcod, st_tc, st_qty, st_mi, st_prt, st_dt) values ('PR2A1', 'HO', 'AD', 6, '6', 10, '2026-08-07'), ('PR2A1', 'HO', 'AD', 4, '0', 10, '2026-08-08')")
        Ui.Run(Sub()
                   Dim m = T2.Admin()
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
                   Dim t = CType(f.DgvAdhoc.DataSource, DataTable).Select("st_cod = 'PR2A1'")
                   Assert.Equal(1, t.Length)
                   Assert.Equal("ADHOC GHEE", CStr(t(0)("pm_nm")))
                   Assert.Equal(3.0, CDbl(t(0)("st_mi")))
                   Assert.Equal(30.0, CDbl(t(0)("st_value")))
                   f.Close()
               End Sub)
    End Sub
End Class
