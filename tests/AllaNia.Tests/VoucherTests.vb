Imports allaNia

''' <summary>Vouchers (Transactions menu, Tools > Disagreed Voucher): entered through the voucher
''' screens as Mainform opens them, read back from the ledger and from the screen.</summary>
Public Class VoucherTests
    <Fact>
    Public Sub A_journal_is_saved_to_the_ledger_and_reloads()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of Journalvoucher)(m.Journal_Voucher)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   Cell(f.KtFlex1, 1, 1, "BANK1")
                   ' On the journal screen column 4 is the debit and column 5 the credit.
                   Cell(f.KtFlex1, 1, 4, "250")
                   Cell(f.KtFlex1, 2, 1, "CASH")
                   Cell(f.KtFlex1, 2, 5, "250")
                   f.TxtNar.Text = "T2 JOURNAL"
                   f.CmdSave.PerformClick()
                   Dim led = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp='05' and le_vn=" & vn & " order by le_sn")
                   Assert.Equal(2, led.Rows.Count)
                   Assert.Equal("BANK1", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(250.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("CASH", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(1)("le_tc").ToString().Trim())
                   Assert.Equal(250.0, CDbl(led.Rows(1)("le_amt")))
                   ' The narration is kept apart from the lines, in nar, under the same type and
                   ' number.
                   Assert.Equal("T2 JOURNAL", Q("select na_nar from nar where na_vtyp='05' and na_vn=" & vn).Rows(0)(0).ToString())
                   ' Typing the number back in reloads the saved voucher into the same screen.
                   TypeIn(f.Txtvou, vn.ToString())
                   Assert.Equal("BANK1", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal("CASH", f.KtFlex1.get_TextMatrix(2, 1))
                   ' Val reads the amount whatever format the cell shows it in.
                   Assert.Equal(250.0, Val(f.KtFlex1.get_TextMatrix(2, 5)))
                   Assert.Equal("T2 JOURNAL", f.TxtNar.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_closing_stock_entry_is_saved_as_type_Cl()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of ClosingVoucher)(m.Closing_Stoc_Entry)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   Cell(f.KtFlex1, 1, 1, "BANK1")
                   Cell(f.KtFlex1, 1, 4, "260")
                   Cell(f.KtFlex1, 2, 1, "CASH")
                   Cell(f.KtFlex1, 2, 5, "260")
                   f.TxtNar.Text = "T2 CLOSING"
                   f.CmdSave.PerformClick()
                   ' The type is matched as 'Cl' with that mixed case.
                   Dim led = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp='Cl' and le_vn=" & vn & " order by le_sn")
                   Assert.Equal(2, led.Rows.Count)
                   Assert.Equal("BANK1", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(260.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("CASH", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(1)("le_tc").ToString().Trim())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_closing_stock_entry_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of ClosingVoucher)(m.Closing_Stoc_Entry)
                   f.Txtvou.Select()
                   Cell(f.KtFlex1, 1, 1, "BANK1")
                   Cell(f.KtFlex1, 1, 4, "270")
                   Cell(f.KtFlex1, 2, 1, "CASH")
                   Cell(f.KtFlex1, 2, 5, "270")
                   f.TxtNar.Text = "T75 CLOSING"
                   ' The service cannot be reached while saving.
                   f.DbService1.Url = "http://127.0.0.1:9/"
                   f.CmdSave.PerformClick()
                   ' The grid, the narration and an enabled Save all still hold, so the entry can
                   ' be saved again.
                   Assert.Equal("BANK1", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal("T75 CLOSING", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_opening_voucher_the_service_does_not_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of Opvoucher)(m.Opening_Voucher)
                   f.Txtvou.Select()
                   Cell(f.KtFlex1, 1, 1, "BANK1")
                   Cell(f.KtFlex1, 1, 4, "280")
                   f.TxtNar.Text = "T75 OPENING"
                   ' The service answers that it did not save: it is sent a company it does not hold.
                   Dim cons = m_Constring
                   m_Constring = "Initial Catalog=t75_no_such_company"
                   Try
                       f.CmdSave.PerformClick()
                   Finally
                       ' Restoring in Finally gives later tests the real connection string even if
                       ' the save throws.
                       m_Constring = cons
                   End Try
                   ' Nothing entered is cleared when the service reports no save.
                   Assert.Equal("BANK1", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal("T75 OPENING", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_cash_receipt_posts_cash_debit_and_the_customer_credit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of ReceiptVoucher)(m.Receipt_Voucher)
                   Assert.Equal("CASH", f.TxtCode.Text.Trim())
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   Cell(f.KtFlex1, 1, 1, "C001")
                   Assert.StartsWith("ALPHA STORES", f.KtFlex1.get_TextMatrix(1, 2))
                   Cell(f.KtFlex1, 1, 5, "700")
                   Assert.Equal("700.00", f.LblTotal.Text.Trim())
                   f.TxtNar.Text = "T2 RECEIPT"
                   f.CmdSave.PerformClick()
                   ' Ordering by side and then code puts the debit (side 1, CASH) before the
                   ' credit (C001).
                   Dim led = Q("select le_cod, le_tc, le_amt, le_acid from ledger where le_vtyp='01' and le_vn=" & vn & " order by le_tc, le_cod")
                   Assert.Equal(2, led.Rows.Count)
                   Assert.Equal("CASH", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(700.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("C001", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(1)("le_tc").ToString().Trim())
                   Assert.Equal(700.0, CDbl(led.Rows(1)("le_amt")))
                   ' The books find a line by its account id.
                   Assert.Equal(Q("select ac_id from acmas where ac_cod='C001'").Rows(0)(0).ToString(), led.Rows(1)("le_acid").ToString())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_unbalanced_journal_is_refused()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of Journalvoucher)(m.Journal_Voucher)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   Cell(f.KtFlex1, 1, 1, "BANK1")
                   Cell(f.KtFlex1, 1, 4, "90")
                   Cell(f.KtFlex1, 2, 1, "CASH")
                   ' A debit of 90 against a credit of 80 leaves them 10 apart.
                   Cell(f.KtFlex1, 2, 5, "80")
                   Dim before = Ui.Messages.Count
                   f.CmdSave.PerformClick()
                   Ui.Until(Function() Ui.Messages.Count > before)
                   Assert.Equal("Debit/Credit Not tallied ! Cannot Save", Ui.LastMessage())
                   ' Nothing reached the ledger under this number.
                   Assert.Equal(0, Q("select le_id from ledger where le_vtyp='05' and le_vn=" & vn).Rows.Count)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Disagreed_voucher_lists_an_unbalanced_voucher()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' BANK1 is debited 41 and CASH credited 40, which leaves the voucher 1 apart.
                   Dim vn = PostJv(m_Date, "T2 DISAGREED", "BANK1", "41", "0", "CASH", "0", "40")
                   Try
                       Dim f = OpenFrom(Of Disagreed)(m.DisagreedVoucherToolStripMenuItem)
                       Dim t = CType(f.DgvVou.DataSource, DataTable)
                       ' Single finds the one row of type "05" with this number.
                       Dim r = t.Rows.Cast(Of DataRow)().Single(Function(x) x("Type").ToString() = "05" AndAlso Val(x("VouNo")) = vn)
                       Assert.Equal(41.0, CDbl(r("Debit")))
                       Assert.Equal(40.0, CDbl(r("Credit")))
                       Assert.Equal(1.0, CDbl(r("Difference")))
                       f.Close()
                   Finally
                       ' Balanced again, so that no other test meets it.
                       SaveJv(vn, m_Date, "T2 DISAGREED", {"BANK1", "40", "0", "CASH", "0", "40"})
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Cheque_clearing_writes_the_clearing_date()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' BANK1 is credited 315 and CASH debited 315.
                   Dim vn = PostJv(m_Date, "T2 CHEQUE", "BANK1", "0", "315", "CASH", "315", "0")
                   Dim f = OpenFrom(Of ChequeReal)(m.Cheque_clearing_entry)
                   TypeIn(f.TxtCode, "BANK1")
                   ' Index 1 of CmbOpt chooses what CmdShow lists.
                   f.CmbOpt.SelectedIndex = 1
                   f.CmdShow.PerformClick()
                   ' The VouNo cell shows the type and the number together, as "05 " followed by
                   ' vn.
                   Dim r = f.DgvChq.Rows.Cast(Of DataGridViewRow)().SingleOrDefault(Function(x) CStr(x.Cells("VouNo").Value) = "05 " & vn)
                   Assert.True(r IsNot Nothing, "voucher 05 " & vn & " not listed; messages: " & String.Join(" | ", Ui.Messages))
                   Dim cl = New Date(2027, 1, 7)
                   TypeCell(f.DgvChq, r.Index, "ClDate", "07 Jan 2027")
                   ClickCell(f.DgvChq, r.Index, r.Cells("Cleared").ColumnIndex)
                   f.CmdSave.PerformClick()
                   Dim led = Q("select le_cdt from ledger where le_vtyp='05' and le_vn=" & vn & " and le_cod='BANK1'")
                   ' Only the date part of le_cdt is compared with the typed clearing date.
                   Assert.Equal(cl, CDate(led.Rows(0)(0)).Date)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_ledger_s_drill_down_opens_a_re_voucher_loaded()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2V1", "T2 DRILL PARTY", "SD")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' Takes the next Re number; coalesce gives 1 when no Re voucher exists yet.
                   Dim vn = CDbl(Q("select coalesce(max(le_vn),0)+1 from ledger where le_vtyp='Re'").Rows(0)(0))
                   Dim t As New DataTable("Table")
                   For Each c In {"le_sn", "le_cod", "ac_nm", "le_rn", "le_chdt", "le_DRamt", "le_CRamt"}
                       t.Columns.Add(c, GetType(String))
                   Next
                   ' le_cdt is the only Date column. The column order has to match the positional
                   ' values in Rows.Add below.
                   t.Columns.Add("le_cdt", GetType(Date))
                   For Each c In {"le_flg", "le_pc", "pr_nm", "ac_untyp", "le_rc", "le_acid", "le_prid", "le_rem"}
                       t.Columns.Add(c, GetType(String))
                   Next
                   Dim party As New ClassAcmas, cash As New ClassAcmas, br As New ClassBrmas
                   Call New ClassAcmasFn().GetAcmas("T2V1", party, Srv)
                   Call New ClassAcmasFn().GetAcmas("CASH", cash, Srv)
                   Call New ClassBrmasFn().GetBrmas("HO", br, Srv)
                   ' The party is debited 95 and CASH credited 95 on the same date, so the voucher
                   ' balances.
                   t.Rows.Add(1, "T2V1", party.Acnm, "", "", 95, 0, New Date(2026, 11, 20), "", "", "", party.AcUntyp, "", party.Acid, 0, "")
                   t.Rows.Add(2, "CASH", cash.Acnm, "", "", 0, 95, New Date(2026, 11, 20), "", "", "", cash.AcUntyp, "", cash.Acid, 0, "")
                   Dim w As New IO.StringWriter
                   t.WriteXml(w)
                   ' Saved as ReVoucher's save sends it.
                   Call New ClassSVFn().AddRevou(New ClassSV With {.Brcod = "HO", .Brid = br.Brid, .Nar = "T2 DRILL", .Ledt = New Date(2026, 11, 20), .Lern = "", .Opcid = party.Acid, .Vouno = vn, .Det = w.ToString(), .editdata = 0}, w.ToString(), Srv)
                   Dim f = OpenFrom(Of LedgerNew)(m.Ledger)
                   ' The code is assigned straight into TxtCode here, not typed.
                   f.TxtCode.Text = "T2V1"
                   f.txtBc.Text = "HO"
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   ' First picks the ledger row of type Re whose number is vn.
                   Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).First(Function(i) Convert.ToString(f.GridView1.GetRowCellValue(i, "s_vtyp")) = "Re" AndAlso Val(f.GridView1.GetRowCellValue(i, "s_vou")) = vn)
                   f.GridView1.FocusedRowHandle = h
                   Dim g = f.GridControl1.Controls.OfType(Of DataGridView)().First()
                   g.Focus()
                   Key(g, Keys.Enter)
                   Ui.Until(Function() Ui.Open(Of ReVoucher)() IsNot Nothing AndAlso Ui.Open(Of ReVoucher)().Visible)
                   Dim rv = Ui.Open(Of ReVoucher)()
                   Try
                       Ui.Until(Function() rv.KtFlex1.get_TextMatrix(1, 1) = "T2V1", 10)
                   Catch ex As TimeoutException
                       Throw New Exception("ReVoucher opened without voucher Re " & vn & ": number '" & rv.Txtvou.Text & "', first line '" & rv.KtFlex1.get_TextMatrix(1, 1) & "'")
                   End Try
                   Assert.Equal(vn, Val(rv.Txtvou.Text))
                   Assert.Equal("CASH", rv.KtFlex1.get_TextMatrix(2, 1))
                   rv.Close()
                   f.Close()
               End Sub)
    End Sub
End Class
