Imports allaNia

''' <summary>Typing into a grid as a user does: the cell is made current (a click), its editor opened,
''' the text typed into it, and a key pressed through the path a keystroke takes (Screens.Key).</summary>
Friend Module GridTyping
    ''' <summary>The grid inside a DevExpress GridControl.</summary>
    Function Inner(grid As DevExpress.XtraGrid.GridControl) As DataGridView
        ' Single throws when the GridControl holds no DataGridView or more than one, so a helper
        ' can never type into a guessed grid.
        Return grid.Controls.OfType(Of DataGridView)().Single()
    End Function

    ''' <summary>Types text into the cell of field (a DevExpress column's FieldName, or a column's name) in
    ''' row, and presses Enter.</summary>
    Sub Type(g As DataGridView, row As Integer, field As String, text As String)
        ' A column matches when the GridColumn in its Tag has the given FieldName. When the Tag is
        ' not a GridColumn, ?. yields Nothing and If falls back to the column's Name. For example,
        ' "CrAmount" finds the column whose Tag.FieldName is "CrAmount" whatever its Name. First
        ' throws if no column matches.
        Dim col = g.Columns.Cast(Of DataGridViewColumn)().First(Function(c) If(TryCast(c.Tag, DevExpress.XtraGrid.Columns.GridColumn)?.FieldName, c.Name) = field)
        ' The grid takes focus before the cell is set and edited, as it would after a user's
        ' click.
        g.Focus()
        ' A second click when the grid moved the first one elsewhere (Mono's grid does on entering a bound grid's new row).
        For i = 1 To 2
            ' The cell is set only when it is not already current. The second pass puts it back if
            ' the grid moved it after the first assignment, and does nothing otherwise.
            If g.CurrentCell Is Nothing OrElse g.CurrentCell.RowIndex <> row OrElse g.CurrentCell.ColumnIndex <> col.Index Then g.CurrentCell = g.Rows(row).Cells(col.Index)
        Next
        ' BeginEdit opens the cell's editor, so EditingControl is not Nothing when the text is
        ' assigned below.
        g.BeginEdit(True)
        g.EditingControl.Text = text
        ' Enter goes through Key, so the screen's own handling of that keystroke runs on the typed
        ' text.
        Key(g.EditingControl, Keys.Enter)
    End Sub
End Module

''' <summary>Branch-wise vouchers (Transactions > Branchwise …): grid lines typed into the screen's
''' grid, saved with CmdSave, read back from the ledger and by reloading the number.</summary>
Public Class BranchVoucherTests
    ''' <summary>
    ''' Rows(0) throws when no account has the code. The id is returned as Double so it compares
    ''' directly with the CDbl'd id columns of pdcset and ledger.
    ''' </summary>
    Private Shared Function AcId(code As String) As Double
        Return CDbl(Q("select ac_id from acmas where ac_cod='" & code & "'").Rows(0)(0))
    End Function

    ''' <summary>
    ''' A receipt of C001 for 120 and S001 for 80 against CASH must post three M1 rows in le_sn
    ''' order. The CASH row comes first with le_tc '1' and 120+80=200, then each line with le_tc '2'
    ''' and its own amount. Retyping the number must load both lines back into SpDt.
    ''' </summary>
    <Fact>
    Public Sub A_branchwise_receipt_debits_cash_with_the_total_and_credits_each_line()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRRctvouXgrid)(m.branchwisereceiptvoucher)
                   TypeIn(f.TxtCode, "CASH")
                   ' The voucher number is read once Txtvou has the focus; Val gives 0 for empty
                   ' or non-numeric text. The number keeps the ledger query to this voucher's rows
                   ' alone.
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtBc.Text = "HO"
                   TypeLine(f.GridControl2, "C001", "CrAmount", "120")
                   TypeLine(f.GridControl2, "S001", "CrAmount", "80")
                   f.CmdSave.PerformClick()
                   ' le_vtyp 'M1' picks receipts, and ordering by le_sn gives the rows in the
                   ' order they were posted.
                   Dim led = Q("select le_sn, le_cod, le_tc, le_amt from ledger where le_vtyp='M1' and le_vn=" & vn & " order by le_sn")
                   Assert.Equal(3, led.Rows.Count)
                   Assert.Equal("CASH", led.Rows(0)("le_cod").ToString())
                   ' In these tests le_tc '1' marks the debited row and '2' the credited ones, as
                   ' the test names state. The value is trimmed because it is compared as text.
                   Assert.Equal("1", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(200.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("C001", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(1)("le_tc").ToString().Trim())
                   Assert.Equal(120.0, CDbl(led.Rows(1)("le_amt")))
                   Assert.Equal("S001", led.Rows(2)("le_cod").ToString())
                   Assert.Equal(80.0, CDbl(led.Rows(2)("le_amt")))
                   ' Typing the saved number back into Txtvou reloads the voucher. SpDt then holds
                   ' the lines in the order they were typed, C001 first and S001 second.
                   TypeIn(f.Txtvou, vn.ToString())
                   Dim back = CType(Field(f, "SpDt"), DataTable)
                   Assert.Equal(2, back.Rows.Count)
                   Assert.Equal("C001", back.Rows(0)("AcCode").ToString())
                   Assert.Equal(80.0, CDbl(back.Rows(1)("CrAmount")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Types one line into a branch-wise screen's grid: account, branch and amount, each with Enter.</summary>
    Private Shared Sub TypeLine(grid As DevExpress.XtraGrid.GridControl, code As String, amountField As String, amount As String)
        ' The line is typed into the last row of the inner grid. Each call adds a line after those
        ' already typed.
        Dim g = Inner(grid)
        Dim r = g.RowCount - 1
        Type(g, r, "AcCode", code)
        ' The branch is always HO, matching the TxtBc value that some callers set.
        Type(g, r, "Branch", "HO")
        ' amountField picks the side: "CrAmount" for receipt-type lines, "DrAmount" for
        ' payment-type lines.
        Type(g, r, amountField, amount)
    End Sub

    ''' <summary>
    ''' A payment from BANK1 with S001 for 145 and C001 for 55 must post three M3 rows. BANK1 is
    ''' credited (le_tc '2') with 145+55=200, and each line is debited (le_tc '1') with its own
    ''' amount.
    ''' </summary>
    <Fact>
    Public Sub A_branchwise_payment_typed_into_the_grid_credits_the_bank_and_debits_each_line()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPayvouXgrid)(m.BranchwisePaymentvoucher)
                   f.Txtvou.Focus()
                   ' The number is read while Txtvou has the focus, before the bank code is given.
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtCode.Focus()
                   ' The code is set as text, not through TypeIn, once TxtCode holds the focus.
                   f.TxtCode.Text = "BANK1"
                   TypeLine(f.GridControl2, "S001", "DrAmount", "145")
                   TypeLine(f.GridControl2, "C001", "DrAmount", "55")
                   f.CmdSave.PerformClick()
                   Dim led = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp='M3' and le_vn=" & vn & " order by le_sn")
                   Assert.Equal(3, led.Rows.Count)
                   Assert.Equal("BANK1", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(200.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("S001", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(1)("le_tc").ToString().Trim())
                   Assert.Equal(145.0, CDbl(led.Rows(1)("le_amt")))
                   Assert.Equal("C001", led.Rows(2)("le_cod").ToString())
                   Assert.Equal(55.0, CDbl(led.Rows(2)("le_amt")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The PDC account T2BI is created before the screen opens, so the code typed into TxtCode
    ''' exists. With C001 for 300 and S001 for 120, the '65' voucher must debit T2BI with 420 and
    ''' credit each line.
    ''' </summary>
    <Fact>
    Public Sub A_branchwise_PDC_received_typed_into_the_grid_debits_the_PDC_account_with_the_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2BI", "T2 BR PDC IN", "CUA")
                   Dim f = OpenFrom(Of BRPDCINXgrid)(m.BranchwisePDCInToolStripMenuItem)
                   f.Txtvou.Focus()
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtCode.Focus()
                   f.TxtCode.Text = "T2BI"
                   TypeLine(f.GridControl2, "C001", "CrAmount", "300")
                   TypeLine(f.GridControl2, "S001", "CrAmount", "120")
                   f.CmdSave.PerformClick()
                   ' le_vtyp '65' is the type this screen's postings carry, as the assertions
                   ' below expect.
                   Dim led = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp='65' and le_vn=" & vn & " order by le_sn")
                   Assert.Equal(3, led.Rows.Count)
                   Assert.Equal("T2BI", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(420.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("C001", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(1)("le_tc").ToString().Trim())
                   Assert.Equal(300.0, CDbl(led.Rows(1)("le_amt")))
                   Assert.Equal("S001", led.Rows(2)("le_cod").ToString())
                   Assert.Equal(120.0, CDbl(led.Rows(2)("le_amt")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A balanced journal of BANK1 debit 66 and CASH credit 66 must be stored as two MJ rows, the
    ''' debit line first with le_tc '1'.
    ''' </summary>
    <Fact>
    Public Sub A_branchwise_journal_is_saved_as_MJ()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BrJVXgrid)(m.BranchwiseJournalVoucher)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtBc.Text = "HO"
                   TypeLine(f.GridControl2, "BANK1", "DrAmount", "66")
                   TypeLine(f.GridControl2, "CASH", "CrAmount", "66")
                   f.CmdSave.PerformClick()
                   Dim led = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp='MJ' and le_vn=" & vn & " order by le_sn")
                   Assert.Equal(2, led.Rows.Count)
                   Assert.Equal("BANK1", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(66.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("CASH", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(1)("le_tc").ToString().Trim())
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A debit of 67 against a credit of 61 leaves 6 untallied. The save must show the refusal and
    ''' post no MJ row under the number shown.
    ''' </summary>
    <Fact>
    Public Sub An_unbalanced_branchwise_journal_is_refused()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BrJVXgrid)(m.BranchwiseJournalVoucher)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtBc.Text = "HO"
                   TypeLine(f.GridControl2, "BANK1", "DrAmount", "67")
                   TypeLine(f.GridControl2, "CASH", "CrAmount", "61")
                   Dim before = Ui.Messages.Count
                   f.CmdSave.PerformClick()
                   Ui.Until(Function() Ui.Messages.Count > before)
                   Assert.Equal("Debit/Credit Not tallied ! Cannot Save", Ui.LastMessage())
                   ' The count is zero only if nothing at all was posted under the voucher number
                   ' the screen had shown.
                   Assert.Equal(0, Q("select le_id from ledger where le_vtyp='MJ' and le_vn=" & vn).Rows.Count)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The bank T2PB is given in-account T2PI and out-account T2PO. The single pdcset row for the
    ''' bank must store each account's code together with the ac_id found by AcId.
    ''' </summary>
    <Fact>
    Public Sub PDC_setting_saves_the_in_and_out_accounts_of_a_bank()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2PB", "T2 PDC BANK", "BA")
                   Account("T2PI", "T2 PDC IN", "CUA")
                   Account("T2PO", "T2 PDC OUT", "CUL")
                   Dim f = OpenFrom(Of PDCSetting)(m.Pdcset)
                   f.TxtBank.Text = "T2PB"
                   f.TxtIn.Text = "T2PI"
                   f.TxtOut.Text = "T2PO"
                   f.CmdSave.PerformClick()
                   Dim p = Q("select pd_pdcincod, pd_pdcinid, pd_pdcoutcod, pd_pdcoutid from pdcset where pd_bnkcod='T2PB'")
                   Assert.Equal(1, p.Rows.Count)
                   Assert.Equal("T2PI", p.Rows(0)("pd_pdcincod").ToString())
                   ' The stored id is compared with acmas's ac_id, so the code and the id must
                   ' name the same account.
                   Assert.Equal(AcId("T2PI"), CDbl(p.Rows(0)("pd_pdcinid")))
                   Assert.Equal("T2PO", p.Rows(0)("pd_pdcoutcod").ToString())
                   Assert.Equal(AcId("T2PO"), CDbl(p.Rows(0)("pd_pdcoutid")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' With the out-account filled and the in-account left blank, the save must show the refusal
    ''' and write no pdcset row for T2PC.
    ''' </summary>
    <Fact>
    Public Sub PDC_setting_refuses_a_blank_in_account()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2PC", "T2 PDC BANK 2", "BA")
                   Dim f = OpenFrom(Of PDCSetting)(m.Pdcset)
                   f.TxtBank.Text = "T2PC"
                   f.TxtOut.Text = "S001"
                   Dim before = Ui.Messages.Count
                   f.CmdSave.PerformClick()
                   Ui.Until(Function() Ui.Messages.Count > before)
                   Assert.Equal("PDC In A/c Blank ! Cannot Save", Ui.LastMessage())
                   Assert.Equal(0, Q("select pd_bnkcod from pdcset where pd_bnkcod='T2PC'").Rows.Count)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A PDC received on T2QI for C001 must post two PI rows ordered by le_tc. T2QI is debited and
    ''' C001 credited, both with 430, and C001's row carries the cheque number in le_rn.
    ''' </summary>
    <Fact>
    Public Sub A_PDC_received_is_posted_as_PI()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2QI", "T2 PDC IN 2", "CUA")
                   Dim f = OpenFrom(Of PDCIn)(m.PDCIN)
                   TypeIn(f.TxtCode, "T2QI")
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   ' In KtFlex1 row 1, column 1 takes the account, 3 the cheque number, 4 the date
                   ' and 5 the amount, as the assertions below bear out for account, cheque and
                   ' amount.
                   Cell(f.KtFlex1, 1, 1, "C001")
                   Cell(f.KtFlex1, 1, 3, "CHQ77")
                   Cell(f.KtFlex1, 1, 4, "20/01/2027")
                   Cell(f.KtFlex1, 1, 5, "430")
                   f.CmdSave.PerformClick()
                   Dim led = Q("select le_cod, le_tc, le_amt, le_rn from ledger where le_vtyp='PI' and le_vn=" & vn & " order by le_tc")
                   Assert.Equal(2, led.Rows.Count)
                   Assert.Equal("T2QI", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(430.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("C001", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(1)("le_tc").ToString().Trim())
                   Assert.Equal(430.0, CDbl(led.Rows(1)("le_amt")))
                   Assert.Equal("CHQ77", led.Rows(1)("le_rn").ToString())
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The bank's PDC accounts are stored directly, and a received cheque is posted to T2RI. The
    ''' cheque is then found on the realisation screen, ticked and saved with 9 Nov 2026. The new PR
    ''' voucher must debit the bank with 515 on that date, credit T2RI, and drop the cheque from the
    ''' list.
    ''' </summary>
    <Fact>
    Public Sub PDC_realisation_posts_a_ticked_cheque_to_the_bank_as_PR()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T2RB", "T2 REAL BANK", "BA")
                   Account("T2RI", "T2 REAL PDC IN", "CUA")
                   Account("T2RO", "T2 REAL PDC OUT", "CUL")
                   Call New ClassPDCFn().Add_pdcset(New ClassPDC With {.Bankcod = "T2RB", .BankId = AcId("T2RB"), .Incod = "T2RI", .Inid = AcId("T2RI"), .Outcod = "T2RO", .OUtid = AcId("T2RO")}, New DBService.DBService With {.Url = m_URL})
                   ' Mod binds tighter than &, so the tick count is cut to 0–99999 first; ticks
                   ' ending in 12345 give "T2R12345". The suffix makes a clash with earlier runs
                   ' unlikely.
                   Dim chq = "T2R" & DateTime.Now.Ticks Mod 100000
                   ' The receipt date, 2 Nov 2026, lies inside the 1 Apr 2026 – 31 Mar 2027 range
                   ' set below, so the listing can include it.
                   PostReceipt(New Date(2026, 11, 2), "C001", 515, chq, "T2RI")
                   Dim f = OpenFrom(Of PDCReal)(m.PDCRealisationToolStripMenuItem)
                   TypeIn(f.TxtBank, "T2RB")
                   TypeIn(f.TxtBc, "HO")
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = CType(f.DgvPdc.DataSource, DataTable)
                   ' SingleOrDefault gives Nothing when the cheque is missing, and the assertion
                   ' then dumps the table. It throws if two rows carry the same cheque number.
                   Dim r = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(x) x("LE_RN").ToString() = chq)
                   Assert.True(r IsNot Nothing, Dump(t))
                   Dim id = CDbl(r("LE_ID"))
                   ' The cheque is ticked with a click on its box.
                   Dim sel = f.DgvPdc.GetCellDisplayRectangle(f.DgvPdc.Columns("Sel").Index, t.Rows.IndexOf(r), False)
                   Click(f.DgvPdc, sel.X + sel.Width \ 2, sel.Y + sel.Height \ 2)
                   f.dtpdt.Value = New Date(2026, 11, 9)
                   ' The PR count taken before the save lets the check below prove that a new PR
                   ' row was added, rather than finding an old one.
                   Dim before = CInt(Q("select count(*) from ledger where le_vtyp='PR'").Rows(0)(0))
                   Click(f.CmdSave)
                   ' max(le_vn) picks the newest PR voucher, and ordering by le_tc puts the bank's
                   ' debit row first.
                   Dim pr = Q("select le_cod, le_tc, le_amt, le_dt from ledger where le_vtyp='PR' and le_vn=(select max(le_vn) from ledger where le_vtyp='PR') order by le_tc")
                   Assert.True(CInt(Q("select count(*) from ledger where le_vtyp='PR'").Rows(0)(0)) > before, "no PR line; messages: " & String.Join(" | ", Ui.Messages))
                   Assert.Equal("T2RB", pr.Rows(0)("le_cod").ToString())
                   Assert.Equal("1", pr.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(515.0, CDbl(pr.Rows(0)("le_amt")))
                   ' .Date drops any time part. The stored date must be the realisation date from
                   ' dtpdt, not the receipt's 2 Nov.
                   Assert.Equal(New Date(2026, 11, 9), CDate(pr.Rows(0)("le_dt")).Date)
                   Assert.Equal("T2RI", pr.Rows(1)("le_cod").ToString())
                   Assert.Equal("2", pr.Rows(1)("le_tc").ToString().Trim())
                   ' A realised cheque leaves the list.
                   Assert.DoesNotContain(CType(f.DgvPdc.DataSource, DataTable).Rows.Cast(Of DataRow)(), Function(x) CDbl(x("LE_ID")) = id)
                   f.Close()
               End Sub)
    End Sub
End Class
