Imports System.ComponentModel
Imports allaNia

''' <summary>Account books (Accounts menu): vouchers posted through the program's ClassJVFn on the
''' tests' own accounts, then the book shown with BtnOk and read from GridControl1's table.</summary>
Public Class BookTests
    ''' <summary>
    ''' Returns the rows whose col text contains text, in table order. Convert.ToString turns DBNull
    ''' into an empty string, so null cells match only an empty text, which in turn matches every
    ''' row.
    ''' </summary>
    Private Shared Function Rows(t As DataTable, col As String, text As String) As List(Of DataRow)
        Return t.Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r(col)).Contains(text)).ToList()
    End Function

    <Fact>
    Public Sub The_ledger_shows_opening_lines_and_closing()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2L1", "T2 LEDGER PARTY", "SD")
                   ' T2L1 500 against CASH, dated before the From date, so it can only show up in
                   ' the opening.
                   PostJv(New Date(2026, 5, 4), "T2 LEDGER OPENING", "T2L1", "500", "0", "CASH", "0", "500")
                   ' This 200 falls inside the range; PostJv returns the voucher number that picks
                   ' out this line in the book.
                   Dim vn = PostJv(New Date(2026, 6, 10), "T2 LEDGER LINE", "T2L1", "0", "200", "CASH", "200", "0")
                   Dim f = OpenFrom(Of LedgerNew)(m.Ledger)
                   f.TxtCode.Text = "T2L1"
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 6, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   ' The grid's DataSource is read back as the book's table; the last test shows
                   ' it stays Nothing when there is nothing to show.
                   Dim t = CType(f.GridControl1.DataSource, DataTable)
                   Dim all = Dump(t)
                   ' The dump of the whole table is the failure message; at least the opening, the
                   ' line and the closing must be there.
                   Assert.True(t IsNot Nothing AndAlso t.Rows.Count >= 3, all)
                   ' Opening: what the ledger holds for the account before the From date.
                   Dim before = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='T2L1' and le_dt<'2026-06-01'").Rows(0)(0))
                   Dim op = t.Rows(0)
                   Assert.Equal("Opening Balance", op("Particulars").ToString().Trim())
                   Assert.Equal("*", op("s_flg").ToString())
                   Assert.Equal(before, CDbl(op("Debit")) - CDbl(op("Credit")))
                   ' Single requires exactly one row for the voucher; Val reads the leading number
                   ' of s_vou.
                   Dim line = t.Rows.Cast(Of DataRow)().Single(Function(r) Convert.ToString(r("s_vtyp")) = "05" AndAlso Val(r("s_vou")) = vn)
                   ' Dates come back as dd/MM/yyyy text.
                   Assert.Equal("10/06/2026", line("Date").ToString())
                   ' Particulars carries the other side of the journal, CASH's name.
                   Assert.Equal("CASH ACCOUNT", line("Particulars").ToString().Trim())
                   Assert.Equal(0.0, CDbl(line("Debit")))
                   Assert.Equal(200.0, CDbl(line("Credit")))
                   Dim cl = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Closing Balance", cl("Particulars").ToString().Trim())
                   ' The net leaves out rows flagged "*", the opening among them. The closing row
                   ' must be flagged too, or its own amount would enter the sum. With only this
                   ' test's lines, before is 500 and net is -200, so the closing shows 300.
                   Dim net = t.Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r("s_flg")) <> "*").Sum(Function(r) CDbl(r("Debit")) - CDbl(r("Credit")))
                   Assert.Equal(before + net, CDbl(cl("Debit")) - CDbl(cl("Credit")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Reads a form's GridControl1 by reflection with public and non-public binding flags, so it
    ''' takes any form as Object. A form without that property fails on p.GetValue, and a DataSource
    ''' that is not a DataTable fails the cast.
    ''' </summary>
    Private Shared Function Grid(f As Object) As DataTable
        Dim p = f.GetType().GetProperty("GridControl1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        Return CType(CType(p.GetValue(f), DevExpress.XtraGrid.GridControl).DataSource, DataTable)
    End Function

    <Fact>
    Public Sub The_daybook_shows_the_opening_the_cash_lines_and_the_closing()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2D2", "T2 DAYBOOK PARTY", "SD")
                   ' It credits CASH 123 against T2D2, which the book shows under s_pay.
                   Dim vn = PostJv(New Date(2026, 7, 14), "T2 DAYBOOK", "CASH", "0", "123", "T2D2", "123", "0")
                   Dim f = OpenFrom(Of DaybookNew)(m.daybook)
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 7, 14)
                   f.MskDtt.Value = New Date(2026, 7, 14)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   ' The opening is CASH's HO balance before the book's day, with le_tc '1'
                   ' counted plus; the book puts it in s_rct.
                   Dim cash = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='CASH' and le_bc='HO' and le_dt<'2026-07-14'").Rows(0)(0))
                   Dim op = t.Rows(0)
                   Assert.True("Opening Balance" = op("s_des").ToString(), all)
                   Assert.Equal(cash, CDbl(op("s_rct")))
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) Convert.ToString(r("s_vtyp")) = "05" AndAlso Val(r("s_vou")) = vn)
                   Assert.True(line IsNot Nothing, all)
                   ' The party appears in mixed case although the account was made as T2 DAYBOOK
                   ' PARTY.
                   Assert.Equal("T2 Daybook Party", line("s_des").ToString())
                   Assert.Equal(123.0, CDbl(line("s_pay")))
                   ' Net CASH movement at HO on the book's day alone, from its midnight to before
                   ' the next day, including any other voucher that day.
                   Dim day = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='CASH' and le_bc='HO' and le_dt>='2026-07-14' and le_dt<'2026-07-15'").Rows(0)(0))
                   Dim cl = t.Rows.Cast(Of DataRow)().Single(Function(r) r("s_des").ToString() = "Closing Balance")
                   ' The closing, in s_pay, is the opening plus the day's net; e.g. an opening of
                   ' 1000 and only this payment gives 877.
                   Assert.Equal(cash + day, CDbl(cl("s_pay")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Ledger_outstanding_shows_the_account_and_a_total()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2O1", "T2 OUT PARTY", "SD")
                   PostJv(New Date(2026, 7, 15), "T2 SDOUT", "T2O1", "310", "0", "CASH", "0", "310")
                   Dim f = OpenFrom(Of SDOUTNew)(m.LedgerOutstandingToolStripMenuItem)
                   ' From and to code are both T2O1, so the list holds that account and a Total
                   ' row, two in all.
                   f.TxtCode.Text = "T2O1" : f.TxtCodet.Text = "T2O1"
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   ' All debit lines of T2O1 at any date or branch; with only this voucher that is
                   ' 310, shown as Debit and as a Dr Balance.
                   Dim dr = CDbl(Q("select coalesce(sum(le_amt),0) from ledger where le_cod='T2O1' and le_tc='1'").Rows(0)(0))
                   Assert.True(t.Rows.Count = 2, all)
                   Assert.Equal("T2O1", t.Rows(0)("Code").ToString())
                   Assert.Equal(dr, CDbl(t.Rows(0)("Debit")))
                   Assert.Equal(dr, CDbl(t.Rows(0)("Balance")))
                   Assert.Equal("Dr", t.Rows(0)("DrCr").ToString())
                   Assert.Equal("Total", t.Rows(1)("Account").ToString())
                   ' The Total row repeats the one account's debit.
                   Assert.Equal(dr, CDbl(t.Rows(1)("Debit")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_transaction_list_shows_a_journal_with_its_total()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' Uses the BANK1 and CASH accounts without setting them up here.
                   Dim vn = PostJv(New Date(2026, 7, 16), "T2 TRNLIST", "BANK1", "77", "0", "CASH", "0", "77")
                   Dim f = OpenFrom(Of TrnListNew)(m.TransactionListToolStripMenuItem)
                   ' With index 2 of CmbTyp and the voucher range vn to vn, the list is expected
                   ' to hold this one journal, three rows in all.
                   f.CmbTyp.SelectedIndex = 2
                   f.TxtVf.Text = vn.ToString() : f.TxtVt.Text = vn.ToString()
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   ' Rows come in journal order: BANK1's 77 debit, CASH's 77 credit, then a Total
                   ' with 77 on each side.
                   Assert.True(t.Rows.Count = 3, Dump(t))
                   Assert.Equal("16/07/2026", t.Rows(0)("Date").ToString())
                   Assert.Equal(vn.ToString(), t.Rows(0)("VouNo").ToString())
                   Assert.Equal("BANK1", t.Rows(0)("Code").ToString())
                   Assert.Equal(77.0, CDbl(t.Rows(0)("Debit")))
                   Assert.Equal("CASH", t.Rows(1)("Code").ToString())
                   Assert.Equal(77.0, CDbl(t.Rows(1)("Credit")))
                   Assert.Equal("Total", t.Rows(2)("Account").ToString())
                   Assert.Equal(77.0, CDbl(t.Rows(2)("Debit")))
                   Assert.Equal(77.0, CDbl(t.Rows(2)("Credit")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_passbook_shows_a_cleared_deposit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2B1", "T2 BANK", "BA")
                   Dim vn = PostJv(New Date(2026, 7, 17), "T2 PASSBOOK", "T2B1", "900", "0", "CASH", "0", "900")
                   ' The le_id of the bank side's ledger line, which AddBrs takes to clear that
                   ' line.
                   Dim id = CDbl(Q("select le_id from ledger where le_vtyp='05' and le_vn=" & vn & " and le_cod='T2B1'").Rows(0)(0))
                   ' Cleared as Cheque Clearing Entry's save clears a line.
                   Call New ClassBrsEntryFn().AddBrs("2026-07-21", "1", id, New DBService.DBService With {.Url = m_URL})
                   Dim f = OpenFrom(Of Passbook)(m.BankPassBookToolStripMenuItem)
                   f.TxtCode.Text = "T2B1"
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   ' VouNo carries a prefix before the number; the leading space keeps, e.g., vn
                   ' 15 from matching "05 115".
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) r("VouNo").ToString().EndsWith(" " & vn))
                   Assert.True(line IsNot Nothing, all)
                   Assert.Equal(900.0, CDbl(line("Deposit")))
                   Assert.Equal(0.0, CDbl(line("Withdrawal")))
                   Dim cl = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Closing Balance", cl("Particulars").ToString())
                   ' The closing balance counts only debit lines with le_flg 'Y', with credits not
                   ' subtracted; with only this cleared deposit that is 900.
                   Assert.Equal(CDbl(Q("select coalesce(sum(le_amt),0) from ledger where le_cod='T2B1' and le_tc='1' and le_flg='Y'").Rows(0)(0)), CDbl(cl("Balance")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Daily_transactions_count_and_total_a_day_by_voucher_type()
        Ui.Run(Sub()
                   Dim m = Admin()
                   PostJv(New Date(2026, 7, 18), "T2 DAILY", "BANK1", "55", "0", "CASH", "0", "55")
                   Dim f = OpenFrom(Of allaNia.DailyTrn)(m.DailyTrn)
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 7, 18)
                   f.MskDtt.Value = New Date(2026, 7, 18)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   ' One row per HO voucher of type '05' on that day with its debit total, so the
                   ' row count is the Nos expected and the sum is the Amount; with only this
                   ' voucher that is 1 and 55.
                   Dim n = Q("select le_vn, sum(le_amt) a from ledger where le_vtyp='05' and le_bc='HO' and le_tc='1' and le_dt>='2026-07-18' and le_dt<'2026-07-19' group by le_vn")
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) r("Date").ToString() = "18/07/2026" AndAlso r("Voucher").ToString() = "Journal")
                   Assert.True(line IsNot Nothing, all)
                   Assert.Equal(n.Rows.Count, CInt(line("Nos")))
                   Assert.Equal(n.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("a"))), CDbl(line("Amount")))
                   Assert.Equal("Grand Total", t.Rows(t.Rows.Count - 1)("Voucher").ToString())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Bank_reconciliation_lists_an_uncleared_deposit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2B2", "T2 BANK 2", "BA")
                   Dim vn = PostJv(New Date(2026, 7, 19), "T2 BRS", "T2B2", "640", "0", "CASH", "0", "640")
                   Dim f = OpenFrom(Of BRSNew)(m.BankReconciliationReportToolStripMenuItem)
                   f.TxtCode.Text = "T2B2"
                   f.txtBc.Text = "HO"
                   ' Only the To date is set; the From date stays as the form has it.
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   ' The books balance runs over all dates, with le_tc '1' counted plus.
                   Dim books = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='T2B2'").Rows(0)(0))
                   Assert.True(t.Rows.Count > 0 AndAlso t.Rows(0)("Particulars").ToString() = "Balance as per Books", all)
                   Assert.Equal(books, CDbl(t.Rows(0)("Balance")))
                   ' Matched by the voucher type, a space and the number.
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) r("VouNo").ToString() = "05 " & vn)
                   Assert.True(line IsNot Nothing, all)
                   Assert.Equal(640.0, CDbl(line("Amount")))
                   Dim bank = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Balance as per Bank", bank("Particulars").ToString())
                   ' The bank balance counts only lines with le_flg '1'. The deposit here is never
                   ' cleared, so with only this line the books show 640, the bank shows 0, and the
                   ' 640 is listed between them.
                   Assert.Equal(CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='T2B2' and le_flg='1'").Rows(0)(0)), CDbl(bank("Balance")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Outstanding_lists_the_open_balance_of_a_party()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2O2", "T2 OUT PARTY 2", "SD")
                   PostJv(New Date(2026, 7, 20), "T2 OUT", "T2O2", "275", "0", "CASH", "0", "275")
                   Dim f = OpenFrom(Of OutNew)(m.OutstandingToolStripMenuItem)
                   f.TxtCode.Text = "T2O2"
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.OptLed.Checked = True
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   ' Whole-ledger balance of T2O2; the party's rows may split it across lines, so
                   ' their Amount is summed, e.g. 275 for this voucher alone.
                   Dim bal = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='T2O2'").Rows(0)(0))
                   Dim rows = t.Rows.Cast(Of DataRow)().Where(Function(r) r("Code").ToString() = "T2O2").ToList()
                   Assert.True(rows.Count > 0, all)
                   Assert.Equal(bal, rows.Sum(Function(r) CDbl(r("Amount"))))
                   Assert.Equal("20/07/2026", rows(0)("Date").ToString())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Agewise_outstanding_puts_a_balance_in_its_age_column()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2A1", "T2 AGE PARTY", "SD")
                   PostJv(New Date(2026, 9, 1), "T2 AGE", "T2A1", "410", "0", "CASH", "0", "410")
                   Dim f = OpenFrom(Of AgeOutNew)(m.AgewiseOutstandingToolStripMenuItem)
                   f.TxtCode.Text = "T2A1"
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.OptLed.Checked = True
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   Dim rows = t.Rows.Cast(Of DataRow)().Where(Function(r) r("Code").ToString() = "T2A1").ToList()
                   Assert.True(rows.Count > 0, all)
                   Dim bal = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='T2A1'").Rows(0)(0))
                   ' The party's rows' Balance must sum to its ledger balance, 410 with only this
                   ' voucher.
                   Assert.Equal(bal, rows.Sum(Function(r) CDbl(r("Balance"))))
                   ' Each line's balance sits in exactly one age column.
                   For Each r In rows
                       ' Range(1, 6) names columns BAL1 to BAL6; a 410 balance with 410 in one
                       ' column and 0 in the others sums back to 410.
                       Assert.Equal(CDbl(r("Balance")), Enumerable.Range(1, 6).Sum(Function(i) CDbl(r("BAL" & i))))
                   Next
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Outstanding_payment_lists_what_is_owed_to_a_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2P2", "T2 PAY SUPPLIER", "SC")
                   ' Debits CASH and credits T2P2 330, which leaves the supplier with a credit
                   ' balance.
                   PostJv(New Date(2026, 9, 2), "T2 OUTPAY", "CASH", "330", "0", "T2P2", "0", "330")
                   Dim f = OpenFrom(Of OutPayNew)(m.OutstandingPaymentToolStripMenuItem)
                   f.TxtCode.Text = "T2P2"
                   f.txtBc.Text = "HO"
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.OptLed.Checked = True
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   Dim rows = t.Rows.Cast(Of DataRow)().Where(Function(r) r("Code").ToString() = "T2P2").ToList()
                   Assert.True(rows.Count > 0, all)
                   ' The sign is reversed from the other reports: le_tc '2' counts plus, so a
                   ' credit balance owed to the supplier comes out positive, 330 for this voucher
                   ' alone.
                   Dim owed = CDbl(Q("select coalesce(sum(case when le_tc='2' then le_amt else -le_amt end),0) from ledger where le_cod='T2P2'").Rows(0)(0))
                   Assert.Equal(owed, rows.Sum(Function(r) CDbl(r("Balance"))))
                   Assert.Equal("02/09/2026", rows(0)("Date").ToString())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_extract_shows_an_account_s_lines_between_its_balances()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2E1", "T2 EXTRACT PARTY", "SD")
                   Dim vn = PostJv(New Date(2026, 9, 5), "T2 EXTRACT", "T2E1", "415", "0", "CASH", "0", "415")
                   Dim f = OpenFrom(Of Extract)(m.accextract)
                   ' From and to code are both T2E1, so only that account's lines sit between
                   ' Opening and Closing.
                   f.TxtCode.Text = "T2E1" : f.TxtCodet.Text = "T2E1"
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   Assert.True(t.Rows.Count >= 3 AndAlso t.Rows(0)("Particulars").ToString() = "Opening Balance", all)
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) Convert.ToString(r("s_vtyp")) = "05" AndAlso Val(r("s_vou")) = vn)
                   Assert.True(line IsNot Nothing, all)
                   Assert.Equal(415.0, CDbl(line("Debit")))
                   Assert.Equal("05/09/2026", line("Date").ToString())
                   Dim cl = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Closing Balance", cl("Particulars").ToString())
                   ' The closing's Debit minus Credit must equal the whole-ledger balance. The
                   ' query has no date bound, so every T2E1 line must fall on or before the To
                   ' date for this to hold.
                   Assert.Equal(CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='T2E1'").Rows(0)(0)), CDbl(cl("Debit")) - CDbl(cl("Credit")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_collection_statement_lists_a_receipt_with_a_total()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2C1", "T2 COLLECTION PARTY", "SD")
                   ' Posts a receipt of 265 with reference T2COL; the returned number is matched
                   ' below as "01 " & vn.
                   Dim vn = PostReceipt(New Date(2026, 10, 5), "T2C1", 265, "T2COL")
                   Dim f = OpenFrom(Of ColSta)(m.CollectionStatementToolStripMenuItem)
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 10, 5)
                   f.MskDtt.Value = New Date(2026, 10, 5)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) r("VouNo").ToString() = "01 " & vn)
                   Assert.True(line IsNot Nothing, all)
                   Assert.Equal("T2C1", line("Code").ToString())
                   Assert.Equal(265.0, CDbl(line("Amount")))
                   Assert.Equal("T2COL", line("RefNo").ToString())
                   Dim tot = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Total", tot("Customer").ToString())
                   ' The total sums Amount over rows not flagged "*", so the Total row itself must
                   ' be flagged or it would count twice.
                   Assert.Equal(t.Rows.Cast(Of DataRow)().Where(Function(r) r("s_flg").ToString() <> "*").Sum(Function(r) CDbl(r("Amount"))), CDbl(tot("Amount")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Interest_is_worked_out_on_a_balance_for_its_days()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2I1", "T2 INTEREST PARTY", "SD")
                   PostJv(New Date(2027, 1, 30), "T2 INTEREST", "T2I1", "1000", "0", "CASH", "0", "1000")
                   Dim f = OpenFrom(Of IntcalNew)(m.InterestCalculationToolStripMenuItem)
                   f.TxtCode.Text = "T2I1"
                   f.txtBc.Text = "HO"
                   ' The interest rate is 18 per cent a year, over the whole date range set below.
                   f.Txtint.Text = "18"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   Dim lines = t.Rows.Cast(Of DataRow)().Where(Function(r) r("s_flg").ToString() <> "*").ToList()
                   Assert.True(lines.Count > 0, all)
                   ' The first non-"*" row on the day the 1000 was posted; its Debit must match
                   ' that day's debit lines.
                   Dim first = lines.First(Function(r) r("Date").ToString() = "30/01/2027")
                   Assert.Equal(CDbl(Q("select coalesce(sum(le_amt),0) from ledger where le_cod='T2I1' and le_tc='1' and le_dt>='2027-01-30' and le_dt<'2027-01-31'").Rows(0)(0)), CDbl(first("Debit")))
                   ' The balance at 18% a year for the days it stands.
                   Assert.Equal(Math.Round(CDbl(first("Balance")) * 18 / 100 / 365 * CInt(first("Days")), 2), CDbl(first("Interest")), 2)
                   Dim tot = t.Rows.Cast(Of DataRow)().Single(Function(r) r("Account").ToString() = "Total")
                   ' The Total row's Interest must equal the sum over non-"*" rows, to two
                   ' decimals.
                   Assert.Equal(lines.Sum(Function(r) CDbl(r("Interest"))), CDbl(tot("Interest")), 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Branchwise_ledger_balance_shows_each_branch_and_a_total()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2W1", "T2 BRANCH PARTY", "SD")
                   PostJv(New Date(2026, 9, 6), "T2 BRLEDBAL", "T2W1", "520", "0", "CASH", "0", "520")
                   Dim f = OpenFrom(Of BrLedBalance)(m.BrwiseLedBal)
                   f.TxtCode.Text = "T2W1"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   ' SingleOrDefault allows at most one HO row; Nothing fails the assert with the
                   ' table dump.
                   Dim ho = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) r("Branch").ToString() = "HO")
                   Assert.True(ho IsNot Nothing, all)
                   ' HO debit lines of T2W1 at any date. The Balance must be Opening plus Debit
                   ' minus Credit, e.g. 0 + 520 − 0 = 520 with this voucher alone.
                   Dim dr = CDbl(Q("select coalesce(sum(le_amt),0) from ledger where le_cod='T2W1' and le_tc='1' and le_bc='HO'").Rows(0)(0))
                   Assert.Equal(dr, CDbl(ho("Debit")))
                   Assert.Equal(CDbl(ho("Opening")) + CDbl(ho("Debit")) - CDbl(ho("Credit")), CDbl(ho("Balance")))
                   Assert.Equal("Total", t.Rows(t.Rows.Count - 1)("Name").ToString())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Uncleared_cheques_list_an_issue_not_yet_cleared()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2U1", "T2 UNCLEARED BANK", "BA")
                   ' Debits CASH and credits the bank T2U1 150, so the list shows it under Issued,
                   ' not Deposited.
                   Dim vn = PostJv(New Date(2026, 9, 3), "T2 UNCLEARED", "CASH", "150", "0", "T2U1", "0", "150")
                   Dim f = OpenFrom(Of Unclearedcheques)(m.Uncleared)
                   f.TxtCode.Text = "T2U1"
                   f.txtBc.Text = "HO"
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = Grid(f)
                   Dim all = Dump(t)
                   Dim line = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(r) r("VouNo").ToString() = "05 " & vn)
                   Assert.True(line IsNot Nothing, all)
                   Assert.Equal("03/09/2026", line("Date").ToString())
                   Assert.Equal(150.0, CDbl(line("Issued")))
                   Assert.Equal(0.0, CDbl(line("Deposited")))
                   Dim tot = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Total", tot("Particulars").ToString())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_ledger_of_an_unknown_account_shows_nothing()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of LedgerNew)(m.Ledger)
                   ' No account T2NOSUCH is set up here, and no dates are given.
                   f.TxtCode.Text = "T2NOSUCH"
                   f.txtBc.Text = "HO"
                   f.BtnOk.PerformClick()
                   ' The grid stays without a DataSource, and BtnOk must be enabled again
                   ' afterwards so the form can be used for another run.
                   Assert.Null(f.GridControl1.DataSource)
                   Assert.True(f.BtnOk.Enabled)
                   f.Close()
               End Sub)
    End Sub
End Class
