Imports allaNia

''' <summary>Faults of the registers, the agewise outstanding, Balance Transfer and Bill Edit.
''' Codes start with T4 so no other test meets them.</summary>
Public Class ReportAndStockFaultTests
    ''' <summary>
    ''' Counts only messages exactly equal to text. Tests take the count before and after a step, so
    ''' messages left by earlier tests cancel out. The lock keeps the shared list from changing
    ''' while it is counted.
    ''' </summary>
    Private Shared Function Asked(text As String) As Integer
        SyncLock Ui.Messages
            Return Ui.Messages.Where(Function(m) m = text).Count()
        End SyncLock
    End Function

    ''' <summary>Product code at rate with qty in stock at HO.</summary>
    Private Shared Sub Product(code As String, rate As Double, qty As Double)
        ' Each insert is skipped when its row already exists, so calling this again for a code
        ' leaves one product row and one stock row. The stock's net rate is half the rate: a rate
        ' of 20 gives 10.
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & " where not exists (select 1 from promas where pm_cod = '" & code & "')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', " & qty & ", " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')"}
            ' The statement itself is the failure message, so a rejected insert shows which one it
            ' was.
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    <Fact>
    Public Sub Balance_transfer_with_no_branch_picked_stops_before_its_questions()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = OpenFrom(Of BalanceTransfer)(m.Baltfr)
                   Dim sure = Asked("Are You Sure")
                   Dim none = Asked("No branch selected")
                   ' The branch list is opened and closed with nothing ticked.
                   Click(f.Lblbr)
                   Assert.Empty(f.ListCom.CheckedItems.Cast(Of ListViewItem)())
                   Click(f.BtnSok)
                   Click(f.CmdYok)
                   ' One more "No branch selected" and no new "Are You Sure" show that the missing
                   ' branch stops the transfer before it asks for confirmation.
                   Assert.Equal(none + 1, Asked("No branch selected"))
                   Assert.Equal(sure, Asked("Are You Sure"))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Agewise_outstanding_shown_twice_keeps_one_set_of_group_totals()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Steps.Account("T4A1", "T4 AGE PARTY", "SD")
                   Steps.PostJv(New Date(2026, 9, 1), "T4 AGE", "T4A1", "250", "0", "CASH", "0", "250")
                   Dim f = OpenFrom(Of AgeOutNew)(m.AgewiseOutstandingToolStripMenuItem)
                   f.TxtCode.Text = "T4A1"
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.OptLed.Checked = True
                   f.BtnOk.PerformClick()
                   Dim once = f.GridView1.GroupSummary.Count
                   ' The first show must produce some totals, or keeping the same count would
                   ' prove nothing.
                   Assert.True(once > 0)
                   f.BtnOk.PerformClick()
                   Assert.Equal(once, f.GridView1.GroupSummary.Count)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Agewise_summary_of_a_party_leaves_out_the_age_columns_of_a_settled_party_before_it()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' T4B1's old bill and its recent unadjusted receipt net to nothing; T4B2 owes 100.
                   Steps.Account("T4B1", "T4 AGE SETTLED", "SD")
                   Steps.Account("T4B2", "T4 AGE OWING", "SD")
                   Steps.PostJv(New Date(2026, 4, 10), "T4 AGE", "T4B1", "300", "0", "CASH", "0", "300")
                   Steps.PostReceipt(New Date(2026, 12, 1), "T4B1", 300, "T4R1")
                   Steps.PostJv(New Date(2026, 12, 10), "T4 AGE", "T4B2", "100", "0", "CASH", "0", "100")
                   Dim f = OpenFrom(Of AgeOutNew)(m.AgewiseOutstandingToolStripMenuItem)
                   f.MskDtt.Value = New Date(2026, 12, 17)
                   f.ChkUnadj.Checked = True
                   f.Chksum.Checked = True
                   f.BtnOk.PerformClick()
                   Dim t = CType(f.GridControl1.DataSource, DataTable)
                   Dim b2 = t.Rows.Cast(Of DataRow)().Single(Function(r) Convert.ToString(r("Code")) = "T4B2")
                   ' T4B1's 300 bill and 300 receipt net to 0, so only T4B2's 100 may appear in
                   ' its six age columns. Absolute values are summed, so a negative carried over
                   ' from T4B1 still pushes the total past 100.
                   Assert.Equal(100.0, Enumerable.Range(1, 6).Sum(Function(i) Math.Abs(CDbl(b2("BAL" & i)))))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Bill_edit_left_with_Escape_asks_once()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = OpenFrom(Of BillEdit)(m.BillEditToolStripMenuItem)
                   Dim before = Asked("Do You Want to Exit")
                   ' Yes answers the exit question, so one Escape closes the screen. The Finally
                   ' puts the answer back, so later tests are asked normally.
                   Ui.AnswerYes = True
                   Try
                       ' Escape goes to the focused control, or to the form when no control has
                       ' focus.
                       Key(If(f.ActiveControl, f), Keys.Escape)
                       ' Waits until the screen is closed or hidden before the question is
                       ' counted.
                       Ui.Until(Function() f.IsDisposed OrElse Not f.Visible)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal(before + 1, Asked("Do You Want to Exit"))
               End Sub)
    End Sub

    <Fact>
    Public Sub An_assembly_line_stays_when_the_same_branch_is_passed_again()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("T4AS", 20, 10)
                   Dim b = OpenFrom(Of Billing)(m.BillingToolStripMenuItem)
                   b.TxtRc.Text = "R01"
                   Dim code As String = Nothing
                   ' The timer is started before the click, so it can fill in and close the
                   ' assembly screen even if the click does not return until that screen is gone.
                   ' It checks every 200 ms.
                   Dim tm As New System.Windows.Forms.Timer With {.Interval = 200}
                   AddHandler tm.Tick, Sub()
                                           Dim a = Application.OpenForms.OfType(Of Assemb)().FirstOrDefault(Function(x) x.Visible)
                                           If a Is Nothing Then Return
                                           ' The timer is stopped first, so a later tick does not
                                           ' act on the same screen again.
                                           tm.Stop()
                                           Steps.Cell(a.KtFlex1, 1, 1, "T4AS")
                                           ' Leaving the branch box runs the branch handling again
                                           ' with the same branch, after the product line has been
                                           ' typed.
                                           Leave(a.txtBranch)
                                           ' The code is read before the screen closes; if the
                                           ' line were dropped, this would read something other
                                           ' than T4AS.
                                           code = a.KtFlex1.TextMatrix(1, 1)
                                           a.Close()
                                       End Sub
                   tm.Start()
                   Click(b.BtnAssembly)
                   ' code stays Nothing until the timer has acted, so this waits for the assembly
                   ' step to finish.
                   Ui.Until(Function() code IsNot Nothing)
                   Assert.Equal("T4AS", code)
                   CloseAll()
               End Sub)
    End Sub
End Class
