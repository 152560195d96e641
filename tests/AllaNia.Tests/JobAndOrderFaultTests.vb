Imports allaNia

''' <summary>Faults of job billing and job issue. Codes start with H7 so no other test meets them.</summary>
Public Class JobAndOrderFaultTests
    Private Shared Sub Exec(ParamArray sqls() As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        For Each s In sqls
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>Product code selling at rate with tax percent tax, with 10 in stock at HO costing cost.</summary>
    Private Shared Sub Product(code As String, rate As Double, tax As Double, cost As Double)
        ' Both inserts are guarded by not exists, so a rerun keeps the first product and its one
        ' HO stock row of 10 rather than adding more. The rate is stored as both selling rate and
        ' MRP, the tax as pm_tps, and the cost as the stock row's st_nrt.
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_tps) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", " & tax & " where not exists (select 1 from promas where pm_cod = '" & code & "')",
             "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp, st_dt) select pm_cod, pm_id, 'HO', 10, " & cost & ", " & rate & ", " & rate & ", now() from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')")
    End Sub

    <Fact>
    Public Sub Tax_inclusive_rates_are_taken_net_of_their_tax_percent_in_job_billing_and_job_issue()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H7INC", 110, 10, 11)
                   ' m_Incl is shared program state that the screens read. It is saved here and
                   ' put back in the Finally, so later tests run with the setting they started
                   ' with.
                   Dim incl = m_Incl
                   ' The company's rates include tax.
                   m_Incl = "1"
                   Try
                       m.JobBillingToolStripMenuItem.PerformClick()
                       Dim b = m.MdiChildren.OfType(Of JOBBILL)().Last()
                       b.TxtRc.Text = "R01"
                       b.TxtCrCode.Text = "C001"
                       ' Column 1 takes the product code and column 3 the quantity, as in the
                       ' other grid tests.
                       Steps.Cell(b.KtFlex1, 1, 1, "H7INC")
                       Steps.Cell(b.KtFlex1, 1, 3, "1")
                       ' 110 with 10% tax in it is 100 before tax.
                       Assert.Equal(100.0, Val(b.KtFlex1.get_TextMatrix(1, 10)))
                       CloseAll()
                       m.JobIssueToolStripMenuItem.PerformClick()
                       Dim f = m.MdiChildren.OfType(Of JOBISSUE)().Last()
                       Steps.Cell(f.KtFlex1, 1, 1, "H7INC")
                       ' Three units at the net cost of 10 give the total of 30 checked next,
                       ' where 3 × 11 would give 33.
                       Steps.Cell(f.KtFlex1, 1, 3, "3")
                       ' The material costs 11 with its 10% tax, 10 before tax.
                       Assert.Equal(30.0, Val(f.Lbltot.Text))
                       CloseAll()
                   Finally
                       m_Incl = incl
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_job_issue_whose_save_is_refused_stays_on_the_screen()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H7NAIL", 20, 0, 5)
                   ' Seeds job H7-J1 for C001 at HO only once. The cross join of acmas and brmas
                   ' is narrowed to the one C001 account and the HO branch, which supply jm_acid
                   ' and jm_brid.
                   Exec("insert into jobmas (jm_no, jm_dt, jm_accod, jm_acid, jm_rmcod, jm_lpodt, jm_des, jm_qty, jm_rate, jm_brcod, jm_brid, jm_usr) " &
                        "select 'H7-J1', now(), 'C001', ac_id, 'R01', now(), 'SHELF', 1, 100, 'HO', br_id, 'ADMIN' from acmas, brmas where ac_cod = 'C001' and br_cod = 'HO' " &
                        "and not exists (select 1 from jobmas where jm_no = 'H7-J1')")
                   m.JobIssueToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of JOBISSUE)().Last()
                   ' The seeded job number is typed into the job field, and TypeIn is expected to
                   ' return False for it.
                   Assert.False(TypeIn(f.TxtJob, "H7-J1"))
                   ' Two lines of 8 each pass the 10 in stock, together they don't.
                   Steps.Cell(f.KtFlex1, 1, 1, "H7NAIL")
                   Steps.Cell(f.KtFlex1, 1, 3, "8")
                   Steps.Cell(f.KtFlex1, 2, 1, "H7NAIL")
                   Steps.Cell(f.KtFlex1, 2, 3, "8")
                   ' Printing is turned off. The count of open report viewers is taken first, so
                   ' the check after the refused save can tell whether a new viewer appeared.
                   f.ChkPrint.Checked = False
                   Dim viewers = Application.OpenForms.OfType(Of Rpt_Viewer)().Count()
                   f.BtnPrint.PerformClick()
                   Assert.Contains("Stock not available", Ui.LastMessage())
                   ' The lines stay for the user to correct, and nothing is printed.
                   Assert.Equal("H7NAIL", f.KtFlex1.get_TextMatrix(1, 1))
                   ' 16 nails at the stock cost of 5 give 80, so both lines are still counted
                   ' after the refusal.
                   Assert.Equal(80.0, Val(f.LblNet.Text))
                   Assert.Equal(viewers, Application.OpenForms.OfType(Of Rpt_Viewer)().Count())
                   CloseAll()
               End Sub)
    End Sub
    <Fact>
    Public Sub Job_billing_checks_the_paying_accounts_credit_limit_against_its_own_balance()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H7CARD", 110, 0, 50)
                   ' A credit account that already owes 5000 against a limit of 1000.
                   Steps.Account("H7SD", "H7 CREDIT PARTY", "SD")
                   ' The limit is set on the account's address row. With the 5000 debt below, the
                   ' outstanding already passes the limit before any bill is made.
                   Exec("update acaddress set ad_crllimit = 1000 where ad_acid = (select ac_id from acmas where ac_cod = 'H7SD')")
                   ' The 5000 debit is posted only when the account has no ledger rows yet, so
                   ' reruns don't add to the balance.
                   If Val(Q("select count(*) from ledger where le_cod = 'H7SD'").Rows(0)(0)) = 0 Then Steps.PostJv(New Date(2026, 12, 1), "H7 DEBT", "H7SD", "5000", "0", "CASH", "0", "5000")
                   ' A cashier branch takes the payment in the payment panel.
                   Exec("update brmas set br_cashier = 1 where br_cod = 'HO'")
                   Try
                       m.JobBillingToolStripMenuItem.PerformClick()
                       Dim b = m.MdiChildren.OfType(Of JOBBILL)().Last()
                       b.TxtRc.Text = "R01"
                       Steps.Cell(b.KtFlex1, 1, 1, "H7CARD")
                       Steps.Cell(b.KtFlex1, 1, 3, "2")
                       ' With the cashier flag on, printing opens the payment panel AltCash, where
                       ' the paying account is then typed into TxtSod.
                       b.BtnPrint.PerformClick()
                       Assert.True(b.AltCash.Visible)
                       Assert.True(TypeIn(b.TxtSod, "H7SD"))
                       ' 5220.00 is the 5000 already owed plus this bill of 2 × 110 = 220. The
                       ' message is matched as the program spells it.
                       Assert.StartsWith("Outsanding Limit Exceeds - Outsanding is 5220.00", Ui.LastMessage())
                       CloseAll()
                   Finally
                       ' The flag goes back to 0 even when an assert fails, so later tests at HO
                       ' don't meet the payment panel.
                       Exec("update brmas set br_cashier = 0 where br_cod = 'HO'")
                   End Try
               End Sub)
    End Sub
End Class
