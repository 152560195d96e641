Imports allaNia

''' <summary>Stock adjustment, the rep-wise sales report and the schedule, as a user works them. Codes
''' start with T71 so no other test meets them.</summary>
Public Class StockAndSupplierFaultTests
    ''' <summary>The texts of a DataGridView's cells, one string per row.</summary>
    Private Shared Function GridRows(g As DataGridView) As List(Of String)
        ' Each row becomes its cells' values joined by "|". Each value goes through
        ' Convert.ToString, so Nothing gives "", and is then trimmed. Two results can then be
        ' compared as whole lists, with row order included.
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value).Trim()))).ToList()
    End Function

    ''' <summary>
    ''' Two adjustment lines on the same batch ask for 6 each, 12 in all, while the batch holds 10.
    ''' The test checks that Update refuses them and that the stored quantity stays at 10.
    ''' </summary>
    <Fact>
    Public Sub Two_adjustment_lines_cannot_take_more_than_their_batch_holds()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       ' The item and its stock row are deleted and inserted fresh on every run,
                       ' so batch B71 under branch HO always starts at 10. The stock insert takes
                       ' st_pmid from the product row just made, found through its code.
                       Exec("delete from stomas where st_cod = 'T71SA'", "delete from promas where pm_cod = 'T71SA'",
                            "insert into promas (pm_cod, pm_nm, pm_srt, pm_un) values ('T71SA', 'T71 ADJUSTED ITEM', 10, 1)",
                            "insert into stomas (st_cod, st_pmid, st_brcod, st_bn, st_qty, st_srt) select pm_cod, pm_id, 'HO', 'B71', 10, 10 from promas where pm_cod = 'T71SA'")
                       ' The screen is opened through the main window's menu item, the way a user
                       ' reaches it.
                       Dim f = OpenFrom(Of StkAdj)(m.StockAdjustmentToolStripMenuItem)
                       ' Two lines each take 6 of the batch's 10.
                       For i = 1 To 2
                           ' The code box is selected before its text is set, so the Tab key press
                           ' reaches it as the focused box and runs its lookup.
                           f.TxtPc.Select()
                           f.TxtPc.Text = "T71SA"
                           Key(f.TxtPc, Keys.Tab)
                           f.TxtLqty.Text = "6"
                           ' Add brings up the stock list. Enter on its first item, made the
                           ' focused item, picks the one batch for the line.
                           Click(f.BtnIadd)
                           f.Liststock.Items(0).Focused = True
                           Key(f.Liststock, Keys.Enter)
                       Next
                       ' Both lines must reach the grid, so that the refusal below is about their
                       ' combined 12 and not about a single line.
                       Assert.Equal(2, f.DgvVehicle.Rows.Cast(Of DataGridViewRow)().Count(Function(x) Convert.ToString(x.Cells("ad_spcod").Value) = "T71SA"))
                       ' Modal windows are closed as soon as they show, so Update can run past any
                       ' it opens. The flag is reset in Finally, so later tests are not touched
                       ' even when Update throws.
                       Ui.CloseModalForms = True
                       Try
                           Click(f.CmdUpdate)
                       Finally
                           Ui.CloseModalForms = False
                       End Try
                       ' The refusal names the item by its name, not by its code.
                       Assert.Equal("Insufficient Stock for item T71 ADJUSTED ITEM", Ui.LastMessage())
                       ' A quantity still at 10 shows that neither line was written.
                       Assert.Equal(10.0, CDbl(Scalar("select st_qty from stomas where st_cod = 'T71SA' and st_brcod = 'HO'")))
                   Finally
                       ' CloseAll runs in Finally, so a failed assert does not leave windows open
                       ' for the next test.
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The report is generated twice on the same form, and the second result must equal the first
    ''' row for row. Each rep's group must also open with its party heading.
    ''' </summary>
    <Fact>
    Public Sub Rep_wise_sales_shown_twice_keeps_its_rep_and_party_headings()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' Customer C001 buys on 13 October 2026 without a rep and through rep R01.
                   If Scalar("select count(*) from salhead where sh_no = 'T71R1'") = "0" Then
                       ' The bills are inserted only when the first one is absent, so reruns reuse
                       ' them. One bill has a null sh_rc and the other has R01, which puts the
                       ' same customer under two rep groups.
                       Exec("insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_rc, sh_typ, sh_amt, sh_disamt, sh_tax, sh_cess, sh_coi) values ('T71R1', '2026-10-13', 'HO', 'C001', 'T71 CUSTOMER', null, 0, 50, 0, 0, 0, 0)",
                            "insert into saldet (sd_shid, sd_dt, sd_slno, sd_pn, sd_uom, sd_qty, sd_frq, sd_un, sd_bun, sd_amt, sd_disamt, sd_lcost) select sh_id, sh_dt, 1, 'T71PEN', 'NOS', 1, 0, 1, 1, 50, 0, 40 from salhead where sh_no = 'T71R1'",
                            "insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_rc, sh_typ, sh_amt, sh_disamt, sh_tax, sh_cess, sh_coi) values ('T71R2', '2026-10-13', 'HO', 'C001', 'T71 CUSTOMER', 'R01', 0, 100, 0, 0, 0, 0)",
                            "insert into saldet (sd_shid, sd_dt, sd_slno, sd_pn, sd_uom, sd_qty, sd_frq, sd_un, sd_bun, sd_amt, sd_disamt, sd_lcost) select sh_id, sh_dt, 1, 'T71PEN', 'NOS', 2, 0, 1, 1, 100, 0, 80 from salhead where sh_no = 'T71R2'")
                   End If
                   Dim f = OpenFrom(Of RepwiseCusSales)(m.Repprosale)
                   ' Both ends of the range are set to the bills' day, so only those bills enter
                   ' the report.
                   f.DtpFr.Value = New Date(2026, 10, 13)
                   f.DtpTo.Value = New Date(2026, 10, 13)
                   f.BtnGenerate.PerformClick()
                   ' The grid is captured as text, so the second run can be compared by value.
                   Dim first = GridRows(f.DgvRpt)
                   ' Each rep's lines open with the customer's heading.
                   Assert.Equal(2, first.Where(Function(x) x.StartsWith("Party:")).Count())
                   ' A second Generate on the same form has to rebuild the report from scratch. A
                   ' heading lost or doubled, or lines carried over, would make the lists differ.
                   f.BtnGenerate.PerformClick()
                   ' Assert.Equal on two lists compares them element by element, so both length
                   ' and order count.
                   Assert.Equal(first, GridRows(f.DgvRpt))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A schedule is shown and Escape is pressed on its grid. With AnswerYes off, the exit question
    ''' is closed without a Yes, so the form stays open and Show must still bind new data.
    ''' </summary>
    <Fact>
    Public Sub Escape_on_a_schedule_asks_to_exit_and_Show_still_works()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of SCHNew)(m.SchedulesToolStripMenuItem)
                   f.TxtSch.Text = "CUA"
                   f.BtnOk.PerformClick()
                   ' The data source is kept so that the next Show can be compared to it by
                   ' reference.
                   Dim shown = f.GridControl1.DataSource
                   Assert.NotNull(shown)
                   ' The message count is taken here, so the check after Escape proves exactly one
                   ' new message.
                   Dim asked = Ui.Messages.Count
                   ' The grid is found among GridControl1's child controls. First throws, failing
                   ' the test, if there is none.
                   Dim v = f.GridControl1.Controls.OfType(Of DataGridView)().First()
                   v.Focus()
                   Key(v, Keys.Escape)
                   Assert.Equal("Do You Want to Exit", Ui.LastMessage())
                   Assert.Equal(asked + 1, Ui.Messages.Count)
                   ' Answered No: the schedule stays, and Show loads it again.
                   f.BtnOk.PerformClick()
                   ' A different data source object proves that Show ran again, instead of leaving
                   ' the old binding in place.
                   Assert.NotSame(shown, f.GridControl1.DataSource)
                   f.Close()
               End Sub)
    End Sub
End Class
