Imports allaNia

''' <summary>Screens that ended, froze or trapped the program in a user's hands: each run to its
''' end as a user does it. Codes start with X7.</summary>
Public Class ScreenExitTests
    ''' <summary>Product code at rate, sold to X7SALES, with one stock batch at HO for each rate given.</summary>
    Private Shared Sub Product(code As String, rate As Double, ParamArray batchRates() As Double)
        ' The account comes first because the product row names X7SALES as its sales account.
        Steps.Account("X7SALES", "X7 SALES ACCOUNT", "SA")
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_saaccod) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", 'X7SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')")
        ' Once any stock row of the code exists, no batches are added, so reruns keep the same
        ' batches. With no rates given, as for the production test's products, the code has no
        ' stock at all.
        If CInt(Q("select count(*) from stomas where st_cod = '" & code & "'").Rows(0)(0)) > 0 Then Return
        For Each r In batchRates
            ' Each batch holds 50 at HO with a net rate of half the rate. Rates 30 and 32, for
            ' example, give two batches, which is what makes POS open its batch list.
            Exec("insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp, st_dt) select pm_cod, pm_id, 'HO', 50, " & r / 2 & ", " & r & ", " & r & ", now() from promas where pm_cod = '" & code & "'")
        Next
    End Sub

    ''' <summary>The focused control of form f (the form itself when none is), where a key the user presses goes.</summary>
    Private Shared Function FocusedIn(f As Control) As Control
        ' Walks down the chain of containers holding the focus until it reaches the focused
        ' control. A container whose own children hold no focus is returned itself.
        For Each c As Control In f.Controls
            If c.Focused Then Return c
            If c.ContainsFocus Then Return FocusedIn(c)
        Next
        Return f
    End Function

    ''' <summary>Presses a key that types a character (Escape, Backspace, a letter) as the message loop hands it
    ''' to c: its key-down (Screens.Key), then the character the loop makes of it.</summary>
    Private Shared Sub Press(c As Control, k As Keys, ch As Char)
        ' Key delivers the key-down first; if that closed the control, as Escape can, no window is
        ' left to take the character.
        Key(c, k)
        If c.IsDisposed Then Return
        ' &H102 is the Windows character message, with the character code carried in wParam.
        Dim m = Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)
        ' As in the message loop, pre-processing gets the first chance and may consume the
        ' message. Only if it does not is the message passed to the control's window procedure.
        If Not c.PreProcessMessage(m) Then c.WindowTarget.OnMessage(m)
        ' Lets whatever the key set off run before the next step.
        Application.DoEvents()
    End Sub

    ''' <summary>Set when a window WhenShown watches was left open, or another one opened after it (it was closed
    ''' with Escape so that the test goes on).</summary>
    Private Shared Stuck As Boolean
    ''' <summary>
    ''' Holds the one active watcher, so a new WhenShown stops the previous one before starting its
    ''' own.
    ''' </summary>
    Private Shared Watch As System.Windows.Forms.Timer

    ''' <summary>Does what the user does in the window of type T once it shows (a modal one, opened by the next step).</summary>
    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T))
        Watch?.Stop()
        Dim acted = False
        ' The window is polled every 200 ms because the step that opens it may be modal and not
        ' return until it closes.
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 200}
        Watch = tm
        AddHandler tm.Tick, Sub()
                                Dim s = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(x) x.Visible)
                                ' With no window showing, polling stops once act has run; before
                                ' that it keeps waiting.
                                If s Is Nothing Then
                                    If acted Then tm.Stop()
                                    Return
                                End If
                                ' A window seen again after act ran means act left it open or a
                                ' new one opened, so the test is marked Stuck.
                                If acted Then
                                    Stuck = True
                                Else
                                    acted = True
                                    act(s)
                                    ' A window that act closed is done with; one still open after
                                    ' act is marked Stuck.
                                    If s.IsDisposed OrElse Not s.Visible Then Return
                                    Stuck = True
                                End If
                                ' Any stuck window gets Escape and, if still open, Close. The
                                ' modal step behind it then returns, so the test can report Stuck
                                ' instead of hanging.
                                Press(FocusedIn(s), Keys.Escape, ChrW(27))
                                If Not s.IsDisposed AndAlso s.Visible Then s.Close()
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' Modal windows are closed only while act runs, and Finally resets the flag even if act
    ''' throws.
    ''' </summary>
    Private Shared Sub Answered(act As Action)
        Ui.CloseModalForms = True
        Try
            act()
        Finally
            Ui.CloseModalForms = False
        End Try
    End Sub

    <Fact>
    Public Sub A_saved_quotation_s_screen_closes()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("X7QT", 15, 15)
                   ' The error count is taken first, so the last assert checks only errors raised
                   ' by this test and lists them as its message.
                   Dim errors = Ui.Errors.Count
                   Dim q = OpenFrom(Of QUOTE)(m.QuotationToolStripMenuItem)
                   TypeIn(q.TxtRc, "R01")
                   TypeIn(q.TxtCrCode, "C001")
                   Steps.Cell(q.KtFlex1, 1, 1, "X7QT")
                   Steps.Cell(q.KtFlex1, 1, 3, "2")
                   Answered(Sub() Click(q.BtnPrint))
                   ' The newest quotation head with an X7QT line must be worth 2 × 15 = 30.
                   Assert.Equal("30", Scalar("select h.sh_amt from quothead h join quotdet d on d.sd_shid = h.sh_id where d.sd_pc = 'X7QT' order by h.sh_id desc"))
                   ' The exit may ask a question; AnswerYes lets Click return, and Finally clears
                   ' it.
                   Ui.AnswerYes = True
                   Try
                       Click(q.btnexit)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.True(q.IsDisposed)
                   Assert.True(errors = Ui.Errors.Count, String.Join(Environment.NewLine, Ui.Errors.Skip(errors)))
               End Sub)
    End Sub

    <Fact>
    Public Sub POS_Billing_closes_with_Close_and_with_Escape()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Ui.AnswerYes = True
                   Try
                       ' Both ways out are tried: the Close button, then Escape in the product
                       ' code box of a fresh screen. Each must dispose the form, and the first
                       ' assert's message shows the last message, visibility and active control.
                       Dim p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                       Click(p.BtnClose)
                       Assert.True(p.IsDisposed, Ui.LastMessage() & " " & p.Visible & " " & If(p.ActiveControl?.Name, "-"))
                       p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                       p.TxtPc.Select()
                       Key(p.TxtPc, Keys.Escape)
                       Assert.True(p.IsDisposed)
                   Finally
                       Ui.AnswerYes = False
                   End Try
               End Sub)
    End Sub

    ''' <summary>Pays the POS bill on screen in cash through F1's panel.</summary>
    Private Shared Sub PayCash(p As POSNEW)
        Click(p.BtnPayCash)
        ' The cash paid equals the net, so no balance is left on the bill.
        p.TxtCashPaid2.Text = Trim(p.Lblnet.Text)
        Answered(Sub() Click(p.BtnCashOk2))
    End Sub

    Private Shared Function LastBill(code As String) As String
        ' Returns the number of the newest bill that has a line of this code.
        Return Scalar("select h.sh_no from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = '" & code & "' order by h.sh_id desc")
    End Function

    <Fact>
    Public Sub A_POS_credit_bill_is_followed_by_a_cash_bill_which_Bill_Edit_opens()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("X7CR", 25, 25)
                   Product("X7CA", 12, 12)
                   Dim p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   p.TxtRc.Text = "R01"
                   ' One X7CR goes on the bill, which is then paid on credit to C001 through the
                   ' other-payment panel.
                   TypeIn(p.TxtPc, "X7CR")
                   Click(p.BtnPayOther)
                   Click(p.BtnCredit)
                   TypeIn(p.TxtCreditCode, "C001")
                   p.TxtCreditAmt.Focus()
                   Click(p.BtnCreditOk)
                   Answered(Sub() Click(p.BtnCashOk))
                   ' The newest bill with an X7CR line carries C001 as its customer.
                   Assert.Equal("C001", Scalar("select h.sh_cucod from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'X7CR' order by h.sh_id desc"))
                   ' The next bill is entered on the entry panel and paid with F1.
                   Assert.True(p.PnlSub.Visible)
                   Assert.True(p.Panelpaybuttons.Enabled)
                   TypeIn(p.TxtPc, "X7CA")
                   ' One X7CA at 12 makes the net 12.
                   Assert.Equal(12.0, Val(p.Lblnet.Text))
                   PayCash(p)
                   Dim no = LastBill("X7CA")
                   Assert.Equal("12", Scalar("select sh_amt from salhead where sh_no = '" & no & "' and sh_brcod = 'HO'"))
                   ' The cash bill has no customer account and no salesman: Bill Edit opens it.
                   Dim f = OpenFrom(Of BillEdit)(m.BillEditToolStripMenuItem)
                   Assert.False(TypeIn(f.TxtBillno, no))
                   Assert.Equal("X7CA", f.KtFlex1.TextMatrix(1, 1))
                   Answered(AddressOf CloseAll)
               End Sub)
    End Sub

    <Fact>
    Public Sub After_a_recalled_bill_a_batch_is_picked_from_the_next_product_s_stock_list_with_F12()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("X7HD", 9, 9)
                   Product("X7MR", 30, 30, 32)
                   Dim p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   TypeIn(p.TxtPc, "X7HD")
                   ' Only the held bill's file name is kept, because it is looked up among
                   ' ListHold's items.
                   Dim held = IO.Path.GetFileName(Hold(p.BtnSave))
                   Click(p.BtnUpdate)
                   Dim i = p.ListHold.Items.IndexOf(held)
                   Dim r = p.ListHold.GetItemRectangle(i)
                   ' The click lands just inside the item's rectangle and recalls the held bill of
                   ' 9.
                   Click(p.ListHold, r.X + 5, r.Y + 3)
                   Assert.Equal(9.0, Val(p.Lblnet.Text))
                   PayCash(p)
                   Assert.NotNull(LastBill("X7HD"))
                   ' Two rates in stock: the batch list opens, F12 takes the batch shown as current.
                   TypeIn(p.TxtPc, "X7MR")
                   ' X7MR has batches at 30 and 32, so its stock list must show. If it does not,
                   ' the message gives code, net, line count, panel state and active control.
                   Assert.True(p.FraStock.Visible, p.TxtPc.Text & "|" & p.Lblnet.Text & "|" & p.DgvItem.Rows.Count & "|" & p.PnlSub2.Visible & "|" & If(p.ActiveControl?.Name, "-"))
                   ' The rate of the row that is current before F12 is read so the net can be
                   ' matched against it, 30 or 32.
                   Dim picked = Val(p.DgStock.CurrentRow.Cells("ST_SRT").Value)
                   Key(p.DgStock, Keys.F12)
                   Assert.False(p.FraStock.Visible)
                   Assert.Equal(picked, Val(p.Lblnet.Text))
                   Answered(AddressOf CloseAll)
               End Sub)
    End Sub

    <Fact>
    Public Sub An_unknown_code_in_POS_is_left_with_Escape_and_corrected_through_the_search()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("X7SR", 14, 14)
                   Dim p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   Dim shown = 0
                   ' Stuck is shared between tests, so each test clears it before watching.
                   Stuck = False
                   WhenShown(Of Search_Frm)(Sub(s)
                                                shown += 1
                                                Press(FocusedIn(s), Keys.Escape, ChrW(27))
                                            End Sub)
                   ' The unknown code opens the search, which the watcher escapes once. No second
                   ' window may open and none may be left open.
                   TypeIn(p.TxtPc, "X7NONE")
                   Assert.Equal(1, shown)
                   Assert.False(Stuck)
                   ' Again: the typed code is rubbed out in the list and the product's name typed instead; Enter picks it.
                   WhenShown(Of Search_Frm)(Sub(s)
                                                ' One Backspace per character of the typed code, six
                                                ' in all; the loop variable serves only as a
                                                ' counter.
                                                For Each ch In "X7NONE"
                                                    Press(FocusedIn(s), Keys.Back, ChrW(8))
                                                Next
                                                For Each ch In "ITEM X7SR"
                                                    Press(FocusedIn(s), Keys.A, ch)
                                                Next
                                                Key(FocusedIn(s), Keys.Enter)
                                            End Sub)
                   TypeIn(p.TxtPc, "X7NONE")
                   Assert.False(Stuck)
                   ' Enter put the found product's code in TxtPc, and leaving the box then prices
                   ' it at 14.
                   Assert.Equal("X7SR", p.TxtPc.Text.Trim())
                   Leave(p.TxtPc)
                   Assert.Equal(14.0, Val(p.Lblnet.Text))
                   Answered(AddressOf CloseAll)
               End Sub)
    End Sub

    <Fact>
    Public Sub Product_Info_s_Show_lists_the_product_s_stock()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("X7PI", 8, 8)
                   Dim f = OpenFrom(Of Pquery)(m.ProductInfoToolStripMenuItem)
                   ' After the code is typed, Show lists its stock; the button must come back
                   ' enabled and the grid must be shown.
                   TypeIn(f.txtcode, "X7PI")
                   Click(f.BtnGenerate)
                   Assert.True(f.BtnGenerate.Enabled)
                   Assert.True(f.DgvRpt.Visible)
                   Dim rows = f.DgvRpt.Rows.Cast(Of DataGridViewRow)().Where(Function(x) Not x.IsNewRow).ToList()
                   Assert.Single(rows)
                   ' The single row holds one batch of 50, as Product seeds it.
                   Assert.Equal(50.0, Val(rows(0).Cells("st_qty").Value))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Qty of product received on job from C001 (Job Inward, as its screen saves it).</summary>
    Private Shared Sub JobInward(product As String, qty As Double)
        Dim t As New DataTable("Table")
        ' Every column is text. The row holds serial 1, the product, qty, zero rate and total, the
        ' product's pm_id and zero purity.
        For Each c In {"JD_SNO", "JD_PMCOD", "JD_QTY", "JD_RATE", "JD_TOT", "JD_PMID", "JD_PURITY"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Rows.Add(1, product, qty, 0, 0, Q("select pm_id from promas where pm_cod = '" & product & "'").Rows(0)(0), 0)
        Dim w As New IO.StringWriter
        ' The table's XML becomes the job inward's Tdet.
        t.WriteXml(w)
        Dim Fn As New ClassGRctFn
        ' The voucher number comes from GetJobInwardVouno for HO, and InsertJobinward then
        ' UpdateJOBINWARD are called in that order.
        Dim g As New ClassGRct With {.Trhbc = "HO", .Trhvn = Fn.GetJobInwardVouno("HO"), .Trhsucod = "C001", .Trhbilldt = m_Date, .Trhbillno = "X7DC", .Tdet = w.ToString()}
        Fn.InsertJobinward(g)
        Fn.UpdateJOBINWARD(g)
    End Sub

    <Fact>
    Public Sub A_production_of_two_lines_is_picked_from_their_stock_lists_with_Enter()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' No rates are given, so none of these products has stock rows; the bar's only
                   ' stock comes from the job inward of 20.
                   Product("X7BAR", 0)
                   Product("X7RING", 0)
                   Product("X7CHAIN", 0)
                   Exec("update promas set pm_inv = 3 where pm_cod in ('X7BAR', 'X7RING', 'X7CHAIN')")
                   JobInward("X7BAR", 20)
                   m.ProductionToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of JOBCONVERSION)().Last()
                   Assert.False(TypeIn(f.txtSupCode, "C001"))
                   Assert.False(TypeIn(f.TxtFromCode, "X7BAR"))
                   f.KtFlex1.Focus()
                   Application.DoEvents()
                   ' made is read before the lines are entered, and two lines of 2 each take 4
                   ' from it.
                   Dim made = CDbl(Q("select coalesce(sum(st_qty), 0) from jobstomas where st_typ = 'JP' and st_cod = 'X7BAR'").Rows(0)(0))
                   Dim line = 0
                   ' For each line: the code goes in column 1, 1 in column 8, then qty 2 in column
                   ' 3, which opens the stock list.
                   For Each code In {"X7RING", "X7CHAIN"}
                       line += 1
                       Steps.Cell(f.KtFlex1, line, 1, code)
                       Steps.Cell(f.KtFlex1, line, 8, "1")
                       ' The quantity opens the stock list of the party's bar; Enter takes its row.
                       Steps.Cell(f.KtFlex1, line, 3, "2")
                       Assert.True(f.DgStock.Visible)
                       Dim current = CLng(Val(f.DgStock.CurrentRow.Cells("ST_ID").Value))
                       Key(f.DgStock, Keys.Enter)
                       ' Enter writes the chosen row's ST_ID into column 9 of the line.
                       Assert.Equal(current, CLng(Val(f.KtFlex1.get_TextMatrix(line, 9))))
                   Next
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal(made - 4, CDbl(Q("select sum(st_qty) from jobstomas where st_typ = 'JP' and st_cod = 'X7BAR'").Rows(0)(0)))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Ledger_Closing_runs_to_its_end_and_carries_the_balances_as_opening_entries()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' sy_op is saved here so Finally can put it back.
                   Dim op = Scalar("select coalesce(sy_op, 0) from sysc")
                   Try
                       ' A voucher of 70 between CASH and BANK1, dated inside the period to be
                       ' closed.
                       Steps.PostJv(New Date(2001, 3, 20), "X7 CLOSING", "CASH", "70", "0", "BANK1", "0", "70")
                       ' A bill of the closed days, with its line.
                       Exec("insert into salhead (sh_no, sh_brcod, sh_dt, sh_amt) values ('X7LC', 'HO', '2001-03-20', 10)",
                            "insert into saldet (sd_shid, sd_brcod, sd_no, sd_dt, sd_pc, sd_qty, sd_amt) select sh_id, 'HO', sh_no, sh_dt, 'X7QT', 1, 10 from salhead where sh_no = 'X7LC'")
                       Dim f = OpenFrom(Of LedgerClosing)(m.Ledgerclosing)
                       ' The closing date falls after the voucher and the bill, so both lie in the
                       ' closed period.
                       f.MskDtt.Value = New Date(2001, 3, 31)
                       TypeIn(f.txtPassword, "admin")
                       Ui.AnswerYes = True
                       Click(f.CmdYok)
                       ' The closing ends with the message Over and disposes its form.
                       Assert.Equal("Over", Ui.LastMessage())
                       Assert.True(f.IsDisposed)
                       Dim l = Q("select le_cod, le_tc, le_amt from ledger where le_dt < '2002-01-01' order by le_cod")
                       ' Only two rows remain in the closed period, ordered by code: BANK1 with
                       ' le_tc 2, then CASH with 70. None of them is other than an Op entry, and
                       ' the closed bill is gone.
                       Assert.Equal(2, l.Rows.Count)
                       Assert.Equal("BANK1", Trim(CStr(l.Rows(0)("le_cod"))))
                       Assert.Equal("2", Trim(CStr(l.Rows(0)("le_tc"))))
                       Assert.Equal("CASH", Trim(CStr(l.Rows(1)("le_cod"))))
                       Assert.Equal(70.0, CDbl(l.Rows(1)("le_amt")))
                       Assert.Equal("0", Scalar("select count(*) from ledger where le_vtyp <> 'Op' and le_dt < '2002-01-01'"))
                       Assert.Equal("0", Scalar("select count(*) from salhead where sh_no = 'X7LC'"))
                   Finally
                       Ui.AnswerYes = False
                       ' The year 2001 lies before the company's year: what the test made there goes again.
                       Exec("delete from ledger where le_dt < '2002-01-01'", "update sysc set sy_op = " & op,
                            "delete from saldet where sd_no = 'X7LC'", "delete from salhead where sh_no = 'X7LC'")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub An_unknown_account_in_a_voucher_grid_is_left_with_Escape_and_corrected_through_the_search()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = OpenFrom(Of ContraXgrid)(m.Contravoucher)
                   f.Txtvou.Focus()
                   ' The voucher number is read before saving so the saved ledger rows can be
                   ' found by le_vn.
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtCode.Focus()
                   f.TxtCode.Text = "BANK1"
                   Dim g = Inner(f.GridControl2)
                   Dim shown = 0
                   Stuck = False
                   WhenShown(Of Search_FrmNew)(Sub(s)
                                                   shown += 1
                                                   Press(FocusedIn(s), Keys.Escape, ChrW(27))
                                               End Sub)
                   ' An unknown account in the last row opens the search, which is escaped once;
                   ' shown checks that exactly one search window opened.
                   Type(g, g.RowCount - 1, "AcCode", "X7NONE")
                   Application.DoEvents()
                   Assert.Equal(1, shown)
                   Assert.False(Stuck)
                   ' Again: the typed code is rubbed out in the list and the account's name typed; Enter picks it.
                   WhenShown(Of Search_FrmNew)(Sub(s)
                                                   shown += 1
                                                   For Each ch In "X7NONE"
                                                       Press(FocusedIn(s), Keys.Back, ChrW(8))
                                                   Next
                                                   For Each ch In "CASH ACC"
                                                       Press(FocusedIn(s), Keys.A, ch)
                                                   Next
                                                   Key(FocusedIn(s), Keys.Enter)
                                               End Sub)
                   Dim r = g.RowCount - 1
                   ' The second watcher counts too, so shown reaches 2.
                   Type(g, r, "AcCode", "X7NONE")
                   Application.DoEvents()
                   Assert.Equal(2, shown)
                   Assert.False(Stuck)
                   ' The search's pick fills row 0's code and description.
                   Assert.Equal("CASH", Trim(CStr(f.GridView2.GetRowCellValue(0, "AcCode"))))
                   Assert.StartsWith("CASH ACCOUNT", CStr(f.GridView2.GetRowCellValue(0, "Description")))
                   Type(g, r, "Branch", "HO")
                   Type(g, r, "CrAmount", "40")
                   Click(f.CmdSave)
                   ' The saved voucher has two ledger rows in le_sn order, the second being CASH
                   ' for 40.
                   Dim l = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp = '60' and le_vn = " & vn & " order by le_sn")
                   Assert.Equal(2, l.Rows.Count)
                   Assert.Equal("CASH", Trim(CStr(l.Rows(1)("le_cod"))))
                   Assert.Equal(40.0, CDbl(l.Rows(1)("le_amt")))
                   CloseAll()
               End Sub)
    End Sub
End Class
