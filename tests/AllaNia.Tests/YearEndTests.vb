Imports allaNia

''' <summary>The year-end tools of the Tools menu: closing entries, A/c Posting POS,
''' document number initialisation and backup, through the screens Mainform opens.</summary>
Public Class YearEndTests
    ''' <summary>
    ''' Runs one write statement through the database service and fails the test unless fbUPDAquery
    ''' returns true. The SQL text is passed as the failure message, so a failing statement shows in
    ''' the test output.
    ''' </summary>
    Private Shared Sub Exec(sql As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Assert.True(Srv.fbUPDAquery(m_Constring, sql, "QUERY_USER", "QUERY_PASSWORD"), sql)
    End Sub

    ''' <summary>
    ''' Sums le_amt * le_trn for one account up to and including the given date, and leaves out rows
    ''' whose le_vtyp equals but. Passing "CE" therefore measures the balance as it stood before any
    ''' closing entry was posted.
    ''' </summary>
    Private Shared Function Balance(code As String, upto As String, Optional but As String = "") As Double
        Return Val(Scalar("select coalesce(sum(le_amt * le_trn), 0) from ledger where le_cod = '" & code & "' and le_dt <= '" & upto & "' and le_vtyp <> '" & but & "'"))
    End Function

    <Fact>
    Public Sub Closing_entries_take_the_income_and_expenses_and_the_closing_stock_to_profit_and_loss()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' Keeps the raw sysc row so the Finally block can write the database values
                   ' back as they were.
                   Dim Sy = Rows("select sy_opcode, sy_clcode, sy_pnlcode from sysc")(0)
                   ' Keeps the in-memory copies of the same settings, plus the stock flag, so they
                   ' can be restored separately from the table.
                   Dim Op = m_Sysc.OpCode, Cl = m_Sysc.ClCode, Pnl = m_Sysc.PnlCode, Clstk = m_Sysc.ClstkCal
                   Try
                       Steps.Account("YEINC", "YE INCOME", "SA")
                       Steps.Account("YEEXP", "YE EXPENSE", "PU")
                       Steps.Account("YEOPS", "YE OPENING STOCK", "CUA")
                       Steps.Account("YECLS", "YE CLOSING STOCK", "CUA")
                       Steps.Account("YEPNL", "YE PROFIT AND LOSS", "CAP")
                       ' The not-exists guards make the product and stock inserts safe to repeat
                       ' when the test is run again.
                       Exec("insert into promas (pm_cod, pm_nm, pm_cc, pm_un, pm_prt) select 'YEST1', 'YE STOCK', 'YEC', 1, 4 where not exists (select 1 from promas where pm_cod = 'YEST1')")
                       ' Ten units at rate 4, dated before the closing date, so the valuation on
                       ' 2001-03-31 should include them.
                       Exec("insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_dt) select pm_cod, pm_id, 'HO', 10, 4, '2001-03-01' from promas where pm_cod = 'YEST1' and not exists (select 1 from stomas where st_cod = 'YEST1')")
                       ' The lines balance: YEEXP 200, YEOPS 50 and CASH 250 are debited (500 in
                       ' all) against a 500 credit to YEINC.
                       Steps.PostJv(New Date(2001, 3, 20), "YE CLOSING", "YEEXP", "200", "0", "YEOPS", "50", "0", "CASH", "250", "0", "YEINC", "0", "500")
                       ' Points the opening, closing and profit-and-loss settings at the test
                       ' accounts, both in the table and in m_Sysc. ClstkCal is set only in
                       ' memory.
                       Exec("update sysc set sy_opcode = 'YEOPS', sy_clcode = 'YECLS', sy_pnlcode = 'YEPNL'")
                       m_Sysc.OpCode = "YEOPS" : m_Sysc.ClCode = "YECLS" : m_Sysc.PnlCode = "YEPNL" : m_Sysc.ClstkCal = 1
                       ' What the three accounts hold before any closing entry: 250 to profit on the first run.
                       Dim Pre = {"YEINC", "YEEXP", "YEOPS"}.Sum(Function(c) Balance(c, "2001-03-31", "CE"))
                       Dim f = OpenFrom(Of Closingentrycreation)(m.ClosingEntryCreationToolStripMenuItem)
                       f.MskDtt.Value = New Date(2001, 3, 31)
                       ' Accepts the confirmation prompt that the closing run asks before posting.
                       Ui.AnswerYes = True
                       f.CmdYok.PerformClick()
                       Assert.Equal("Over", Ui.LastMessage())
                       ' Reads the closing stock value that the run stored for HO on the closing
                       ' date.
                       Dim Stock = Val(Scalar("select cl_amt from clval where cl_brcod = 'HO' and cl_dt = '2001-03-31'"))
                       ' The closing stock at HO holds the ten units at 4 that were there on the day.
                       Assert.True(Stock >= 40, "closing stock " & Stock)
                       ' After closing, each income, expense and opening-stock account must net to
                       ' zero at the closing date.
                       For Each c In {"YEINC", "YEEXP", "YEOPS"}
                           Assert.Equal(0.0, Balance(c, "2001-03-31"), 4)
                       Next
                       Assert.Equal(Stock, Balance("YECLS", "2001-03-31"), 4)
                       ' Profit and loss receives what the three accounts held, less the closing
                       ' stock. With Pre at 250 and stock at 40, for example, YEPNL must hold 210.
                       Assert.Equal(Pre - Stock, Balance("YEPNL", "2001-03-31"), 4)
                   Finally
                       Ui.AnswerYes = False
                       Exec("update sysc set sy_opcode = '" & Convert.ToString(Sy(0)) & "', sy_clcode = '" & Convert.ToString(Sy(1)) & "', sy_pnlcode = '" & Convert.ToString(Sy(2)) & "'")
                       m_Sysc.OpCode = Op : m_Sysc.ClCode = Cl : m_Sysc.PnlCode = Pnl : m_Sysc.ClstkCal = Clstk
                       ' The year 2001 lies before the company's year: what the test posted there goes again.
                       Exec("delete from ledger where le_dt < '2002-01-01'")
                       ' Removes the valuation row that the closing run wrote for the test date.
                       Exec("delete from clval where cl_dt = '2001-03-31'")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Ac_posting_pos_posts_a_bill_the_ledger_lacks_once()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' A tick-based bill number makes each run use fresh rows, so leftovers from an
                   ' earlier run cannot match.
                   Dim No = "YE" & (DateTime.Now.Ticks Mod 100000000).ToString()
                   Try
                       Steps.Account("YESALES", "YE SALES", "SA")
                       ' The product's sales account is YESALES, which is where the posting must
                       ' send the bill's sales side.
                       Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_saaccod) select 'YEP1', 'YE PEN', 1, 10, 'YESALES' where not exists (select 1 from promas where pm_cod = 'YEP1')")
                       ' The bill is 100 plus tax 5, so the posted amount is expected to be 105.
                       Exec("insert into salhead (sh_no, sh_brcod, sh_brid, sh_dt, sh_tc, sh_typ, sh_cucod, sh_amt, sh_disamt, sh_tax) select '" & No & "', 'HO', br_id, '2001-06-15', '50', 0, '', 100, 0, 5 from brmas where br_cod = 'HO'")
                       Exec("insert into saldet (sd_shid, sd_brcod, sd_no, sd_dt, sd_slno, sd_pc, sd_pmid, sd_qty, sd_srt, sd_amt, sd_disamt, sd_taxamt) select sh_id, 'HO', sh_no, sh_dt, 1, 'YEP1', (select pm_id from promas where pm_cod = 'YEP1'), 10, 10, 100, 0, 5 from salhead where sh_no = '" & No & "'")
                       ' A 105 CASH receipt tied to the bill by sh_id and bill number.
                       Exec("insert into credit (cr_no, cr_typ, cr_dt, cr_amt, cr_cod, cr_shid, cr_brcod) select sh_no, 0, sh_dt, 105, 'CASH', sh_id, 'HO' from salhead where sh_no = '" & No & "'")
                       Dim f = OpenFrom(Of AcPost)(m.ACPOSTPO)
                       f.DtpFr.Value = New Date(2001, 6, 15)
                       f.DtpTo.Value = New Date(2001, 6, 15)
                       Ui.AnswerYes = True
                       ' The first click posts the bill for the chosen day.
                       f.CmdAdd.PerformClick()
                       Assert.Equal("OVER", Ui.LastMessage())
                       ' The second click over the same day must add nothing, because the bill is
                       ' already in the ledger; the count of two below checks this.
                       f.CmdAdd.PerformClick()
                       ' Rows are ordered by le_tc, so the CASH line comes before the sales line,
                       ' whose le_tc is "2".
                       Dim l = Rows("select le_cod, le_tc, le_amt from ledger where le_vtyp = '02' and le_rn = '" & No & "' and le_bc = 'HO' order by le_tc")
                       Assert.Equal(2, l.Count)
                       Assert.Equal("CASH", Trim(CStr(l(0)("le_cod"))))
                       Assert.Equal(105.0, CDbl(l(0)("le_amt")), 4)
                       Assert.Equal("YESALES", Trim(CStr(l(1)("le_cod"))))
                       Assert.Equal("2", Trim(CStr(l(1)("le_tc"))))
                       ' The sales line carries the full 105, tax included, not the net 100.
                       Assert.Equal(105.0, CDbl(l(1)("le_amt")), 4)
                   Finally
                       Ui.AnswerYes = False
                       ' Each string supplies a table and its bill-number column. Ledger and
                       ' credit rows go first, then detail rows before the header.
                       For Each t In {"ledger where le_rn", "credit where cr_no", "saldet where sd_no", "salhead where sh_no"}
                           Exec("delete from " & t & " = '" & No & "'")
                       Next
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Document_numbers_are_initialised_for_a_branch()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' The coalesce gives a number to write back even when br_quot was null.
                   Dim Old = Scalar("select coalesce(br_quot, 0) from brmas where br_cod = 'HO'")
                   Try
                       Dim f = OpenFrom(Of VoucherInit)(m.DocumentNoInitilizationToolStripMenuItem)
                       ' Finds the grid row for branch HO by its trimmed code; First throws if the
                       ' grid has no such row.
                       Dim Row = f.DgvDoc.Rows.Cast(Of DataGridViewRow)().First(Function(r) Trim(CStr(r.Cells("CBR_COD").Value)) = "HO")
                       Row.Cells("CBR_QUOT").Value = 4321
                       Ui.AnswerYes = True
                       f.CmdSave.PerformClick()
                       Assert.Equal("Over", Ui.LastMessage())
                       ' The value typed into the grid must reach brmas after saving.
                       Assert.Equal(4321.0, Val(Scalar("select br_quot from brmas where br_cod = 'HO'")))
                   Finally
                       Ui.AnswerYes = False
                       Exec("update brmas set br_quot = " & Old & " where br_cod = 'HO'")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Backup_writes_the_databases_into_the_folder_given()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' A GUID-named folder under the temp path keeps each run's backup apart.
                   Dim Dir = IO.Path.Combine(IO.Path.GetTempPath(), "ye-backup-" & Guid.NewGuid().ToString("N"))
                   IO.Directory.CreateDirectory(Dir)
                   Try
                       Dim f = OpenFrom(Of Backup)(m.BackupToolStripMenuItem)
                       f.TxtPath.Text = Dir
                       f.CmdBackup.PerformClick()
                       Assert.Equal("Backup Over", Ui.LastMessage())
                       ' Looks for files named after the database with a "_" suffix and a .BAK
                       ' extension; exactly one must appear.
                       Dim Files = IO.Directory.GetFiles(Dir, m_sDatabase & "_*.BAK")
                       Assert.Single(Files)
                       ' The backup is read as text and must mention the user table.
                       Assert.Contains("tbluser", IO.File.ReadAllText(Files(0)))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Backup_without_a_folder_is_not_taken()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of Backup)(m.BackupToolStripMenuItem)
                       f.TxtPath.Text = ""
                       f.CmdBackup.PerformClick()
                       Assert.Equal("Backup folder not given", Ui.LastMessage())
                       ' After the refusal the form must still be open, so the user can enter a
                       ' folder.
                       Assert.False(f.IsDisposed)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Group_patch_sets_each_accounts_main_group_from_the_top_of_its_groups()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Steps.Account("GPDEB", "GP DEBTOR", "SD")
                       ' Clears the main group, so only the patch can fill it in again.
                       Exec("update acmas set ac_maingc = '' where ac_cod = 'GPDEB'")
                       Dim f = OpenFrom(Of Patch)(m.PatchToolStripMenuItem)
                       ' Clearing earlier messages means LastMessage reflects only the patch run.
                       Ui.Messages.Clear()
                       f.Btngrp.PerformClick()
                       Assert.Equal("Over", Ui.LastMessage())
                       ' For an account created in group SD, the patch is expected to set the main
                       ' group to CUA.
                       Assert.Equal("CUA", Scalar("select ac_maingc from acmas where ac_cod = 'GPDEB'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
