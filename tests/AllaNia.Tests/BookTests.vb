Imports System.ComponentModel
Imports allaNia

''' <summary>Account books (Accounts menu): vouchers posted through the program's ClassJVFn on the
''' tests' own accounts, then the book shown with BtnOk and read from GridControl1's table.</summary>
Public Class BookTests
    Private Shared Function Rows(t As DataTable, col As String, text As String) As List(Of DataRow)
        Return t.Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r(col)).Contains(text)).ToList()
    End Function

    <Fact>
    Public Sub The_ledger_shows_opening_lines_and_closing()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2L1", "T2 LEDGER PARTY", "SD")
                   PostJv(New Date(2026, 5, 4), "T2 LEDGER OPENING", "T2L1", "500", "0", "CASH", "0", "500")
                   Dim vn = PostJv(New Date(2026, 6, 10), "T2 LEDGER LINE", "T2L1", "0", "200", "CASH", "200", "0")
                   Dim f = OpenFrom(Of LedgerNew)(m.Ledger)
                   f.TxtCode.Text = "T2L1"
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 6, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = CType(f.GridControl1.DataSource, DataTable)
                   Dim all = Dump(t)
                   Assert.True(t IsNot Nothing AndAlso t.Rows.Count >= 3, all)
                   ' Opening: what the ledger holds for the account before the From date.
                   Dim before = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='T2L1' and le_dt<'2026-06-01'").Rows(0)(0))
                   Dim op = t.Rows(0)
                   Assert.Equal("Opening Balance", op("Particulars").ToString().Trim())
                   Assert.Equal("*", op("s_flg").ToString())
                   Assert.Equal(before, CDbl(op("Debit")) - CDbl(op("Credit")))
                   Dim line = t.Rows.Cast(Of DataRow)().Single(Function(r) Convert.ToString(r("s_vtyp")) = "05" AndAlso Val(r("s_vou")) = vn)
                   Assert.Equal("10/06/2026", line("Date").ToString())
                   Assert.Equal("CASH ACCOUNT", line("Particulars").ToString().Trim())
                   Assert.Equal(0.0, CDbl(line("Debit")))
                   Assert.Equal(200.0, CDbl(line("Credit")))
                   Dim cl = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Closing Balance", cl("Particulars").ToString().Trim())
                   Dim net = t.Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r("s_flg")) <> "*").Sum(Function(r) CDbl(r("Debit")) - CDbl(r("Credit")))
                   Assert.Equal(before + net, CDbl(cl("Debit")) - CDbl(cl("Credit")))
                   f.Close()
               End Sub)
    End Sub
End Class
