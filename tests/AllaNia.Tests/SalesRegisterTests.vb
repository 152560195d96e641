Imports allaNia

''' <summary>The sales registers (Inventory > Reports > Sales Reports) over bills that Billing saves on
''' the working date (the product RGP1 sold, sent on a delivery note or transferred), and over the
''' sales returns and quotations that CreditNote and QUOTE's save make of it.</summary>
Public Class SalesRegisterTests
    ''' <summary>A pen RGP1 at 10 with stock at HO, sold to the sales account SALES.</summary>
    Private Shared Sub Seed()
        ' Seeds both the product and its stock only when absent, so every Bill call can run it
        ' again without duplicating rows.
        Account("SALES", "SALES ACCOUNT", "SA")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' The stock row takes its st_pmid from the promas row just inserted, so the product insert
        ' must run first. The stock row gives 500 at HO and a selling rate of 10, which fixes the
        ' expected amounts below: 3 pens give 30, 4 give 40, 2 give 20.
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_saaccod) select 'RGP1', 'RG PEN', 1, 10, 'SALES' where not exists (select 1 from promas where pm_cod = 'RGP1')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select 'RGP1', pm_id, 'HO', 500, 6, 10, 12 from promas where pm_cod = 'RGP1' and not exists (select 1 from stomas where st_cod = 'RGP1')"}
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>Saves a bill of Qty pens through Billing (its menu item, bill type Typ: 0 sales, 1
    ''' transfer, 2 DC) to Party, pasted through its DataLoader; returns the head table's new row (sh_id, sh_no).</summary>
    Private Shared Function Bill(m As Mainform, typ As Integer, party As String, qty As Integer) As DataRow
        Seed()
        ' The bill type indexes this array, matching the combo's item order: 0 salhead, 1 tfrhead,
        ' 2 dcsalhead. A type outside 0 to 2 throws before Billing is opened.
        Dim hd = {"salhead", "tfrhead", "dcsalhead"}(typ)
        ' The highest id before the save, with 0 for an empty table, is the cut-off used below to
        ' find the row this save adds.
        Dim last = CLng(Q("select coalesce(max(sh_id), 0) from " & hd).Rows(0)(0))
        m.BillingToolStripMenuItem.PerformClick()
        ' Last() takes the most recently opened Billing child, in case an earlier one is still
        ' open.
        Dim b = m.MdiChildren.OfType(Of Billing)().Last()
        b.CmbBtyp.SelectedIndex = typ
        b.TxtRc.Text = "R01"
        b.TxtCrCode.Text = party
        ' The timer polls every 200 ms until the loader is open and visible, then stops itself and
        ' runs once. It is started before the loader button is clicked, so the tick can act while
        ' that click has not yet returned.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Ui.Open(Of DataLoader)()
                               If d Is Nothing OrElse Not d.Visible Then Exit Sub
                               t.Stop()
                               ' One tab-separated line is pasted into the loader: code, name,
                               ' quantity, 0, rate 10, 0, ending in CRLF.
                               Clipboard.SetText("RGP1" & vbTab & "RG PEN" & vbTab & qty & vbTab & "0" & vbTab & "10" & vbTab & "0" & vbCrLf)
                               d.BtnPaste.PerformClick()
                               d.BtnOk.PerformClick()
                           End Sub
        t.Start()
        b.BtnDataloader.PerformClick()
        ' Unchecked so the save does not go on to print.
        b.ChkPrint.Checked = False
        ' Set only around the save and reset in Finally, even when the click throws, so that later
        ' steps of the test are not affected.
        Ui.CloseModalForms = True
        Try
            b.BtnPrint.PerformClick()
        Finally
            Ui.CloseModalForms = False
        End Try
        ' Rows above the cut-off, newest first, so Rows(0) is the bill this call saved. The assert
        ' reports the last message the UI showed when nothing was saved.
        Dim r = Q("select sh_id, sh_no from " & hd & " where sh_id > " & last & " order by sh_id desc")
        Assert.True(r.Rows.Count > 0, "Billing saved no bill: " & Ui.LastMessage())
        ' ToList copies the open viewers first, because closing a form changes
        ' Application.OpenForms while it is being enumerated.
        For Each v In Application.OpenForms.OfType(Of Rpt_Viewer)().ToList()
            v.Close()
        Next
        b.Close()
        Return r.Rows(0)
    End Function

    ''' <summary>A sales return of one of the pens of a bill Billing saves, through CreditNote (its menu
    ''' item) as the sales tests return one; the return's id and number.</summary>
    Private Shared Function SalesReturn(m As Mainform) As DataRow
        ' The return is made against a fresh sales bill of 2 pens to C001, looked up by its
        ' number.
        Dim no = Trim(CStr(Bill(m, 0, "C001", 2)("sh_no")))
        Dim last = CLng(Q("select coalesce(max(sh_id), 0) from srethead").Rows(0)(0))
        Dim c = OpenFrom(Of CreditNote)(m.SalesReturnToolStripMenuItem)
        TypeIn(c.TxtCrCode, "C001")
        c.txtorderno.Text = no
        ' Loads the bill's lines into the grid. The cell write below puts 1 into row 1, column 3,
        ' and the registers later expect that line to show quantity 1.
        c.BtnSrt.PerformClick()
        Cell(c.KtFlex1, 1, 3, "1")
        c.TxtRc.Text = "R01"
        Ui.CloseModalForms = True
        Try
            c.BtnPrint.PerformClick()
        Finally
            Ui.CloseModalForms = False
        End Try
        c.Close()
        ' Found the same way as in Bill: rows of srethead above the id taken before the save,
        ' newest first.
        Dim r = Q("select sh_id, sh_no from srethead where sh_id > " & last & " order by sh_id desc")
        Assert.True(r.Rows.Count > 0, "CreditNote saved no return: " & Ui.LastMessage())
        Return r.Rows(0)
    End Function

    ''' <summary>A quotation of 2 RG PEN at 10 to C001 saved through the program's ClassBillingFn as
    ''' QUOTE saves it; its id and number.</summary>
    Private Shared Function Quote() As DataRow
        Seed()
        ' A single detail row, 2 of RGP1 at rate 10, gives Tot and Netamt of 20, the Net the
        ' quotation register is expected to show.
        Dim b As New ClassBilling With {.Brcod = "HO", .Crcode = "C001", .Cuname = "RG PARTY", .Rc = "R01", .Tot = 20, .Netamt = 20, .BillDate = m_Date,
                                        .Orddet = "<NewDataSet><Table><TRD_PC>RGP1</TRD_PC><TRD_QTY>2</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>10</TRD_SRT></Table></NewDataSet>", .AddLessDet = ""}
        Dim msg As String = ""
        Call New ClassBillingFn().UpdateQUOTE(b, msg)
        ' An empty Billno means UpdateQUOTE saved nothing, and msg then carries its reason into
        ' the failure.
        Assert.True(b.Billno <> "", msg)
        ' The number is looked up together with branch HO, the branch the quotation was saved
        ' under.
        Return Q("select sh_id, sh_no from quothead where sh_no = '" & b.Billno & "' and sh_brcod = 'HO'").Rows(0)
    End Function

    ''' <summary>The rows a register's grid is bound to, one "|"-joined string per row.</summary>
    Private Shared Function Shown(f As Form) As List(Of String)
        ' Each value is converted and trimmed before joining, so a DBNull cell becomes an empty
        ' field and padded text compares exactly in the StartsWith and Contains checks.
        Return CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray.Select(Function(v) Convert.ToString(v).Trim()))).ToList()
    End Function

    ''' <summary>Shows a register's working date.</summary>
    Private Shared Sub ShowDay(fr As DateTimePicker, til As DateTimePicker, ok As Button)
        fr.Value = m_Date
        til.Value = m_Date
        ok.PerformClick()
    End Sub

    ''' <summary>Presses key k in the grid of a report's GridControl, the grid focused as a user has it.</summary>
    Private Shared Sub Press(g As Control, k As Keys)
        ' The first DataGridView inside the report's GridControl receives the key. It is focused
        ' first so the key reaches it as it would for a user.
        Dim v = g.Controls.OfType(Of DataGridView)().First()
        v.Focus()
        Key(v, k)
    End Sub

    <Fact>
    Public Sub Billwise_sales_shows_the_lines_of_a_bill()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim no = Trim(CStr(Bill(m, 0, "C001", 3)("sh_no")))
                   Dim f = OpenFrom(Of SalRegDet)(m.BillwiseSalesToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   ' 3 pens at rate 10 make the line amount 30, which ends the row.
                   Assert.Contains(Shown(f), Function(x) x.StartsWith(no & "|") AndAlso x.Contains("|RGP1|RG PEN|3|") AndAlso x.EndsWith("|30"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DC_register_shows_a_delivery_note_and_its_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim r = Bill(m, 2, "C001", 4)
                   Dim f = OpenFrom(Of DcRegister)(m.DCRegisterToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   ' The row is found by its Id rather than by position, since other bills of the
                   ' same day may be listed as well. First throws if the saved note is missing
                   ' from the register.
                   Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).First(Function(i) CLng(f.GridView1.GetRowCellValue(i, "Id")) = CLng(r("sh_id")))
                   ' 4 pens at 10 make the note's Net 40.
                   Assert.Equal(40.0, CDbl(f.GridView1.GetRowCellValue(h, "Net")))
                   f.GridView1.FocusedRowHandle = h
                   ' Enter on the focused note replaces the grid's source with that note's lines.
                   ' The note has one line, so Single() holds, and its second field is the product
                   ' name.
                   Press(f.GridControl1, Keys.Enter)
                   Assert.Equal("RG PEN", Shown(f).Single().Split("|"c)(1))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DC_register_detailed_shows_the_lines_of_a_delivery_note()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim no = Trim(CStr(Bill(m, 2, "C001", 6)("sh_no")))
                   Dim f = OpenFrom(Of DCRegDet)(m.DCRegisterDetailedToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   Assert.Contains(Shown(f), Function(x) x.StartsWith(no & "|") AndAlso x.Contains("|RGP1|RG PEN|6|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Transfer_register_shows_a_transfer_and_its_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim r = Bill(m, 1, "C001", 5)
                   Dim f = OpenFrom(Of TfrRegisterNew)(m.TransferRegisterToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).First(Function(i) CLng(f.GridView1.GetRowCellValue(i, "Id")) = CLng(r("sh_id")))
                   Assert.Equal(Trim(CStr(r("sh_no"))), Trim(CStr(f.GridView1.GetRowCellValue(h, "BillNo"))))
                   f.GridView1.FocusedRowHandle = h
                   Press(f.GridControl1, Keys.Enter)
                   ' The detail table holds the transfer's single line, with the 5 pens billed.
                   Assert.Equal(5.0, CDbl(CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Single()("Qty")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Transfer_register_detailed_shows_the_lines_of_a_transfer()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim no = Trim(CStr(Bill(m, 1, "C001", 7)("sh_no")))
                   Dim f = OpenFrom(Of TfrRegDet)(m.TfrRegDet)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   Assert.Contains(Shown(f), Function(x) x.StartsWith(no & "|") AndAlso x.Contains("|RGP1|RG PEN|7|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Cancelled_bills_shows_a_bill_cancelled_through_bill_cancel()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim no = Trim(CStr(Bill(m, 0, "C001", 2)("sh_no")))
                   ' The bill is cancelled through the same helper the figure tests use, and the
                   ' form that helper returns is closed.
                   FigureTests.CancelBill(m, no).Close()
                   Dim f = OpenFrom(Of CancelledReport)(m.CancelledBillsToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   ' The bill number is matched as a whole field between separators, along with
                   ' its amount of 2 pens at 10.
                   Assert.Contains(Shown(f), Function(x) x.Contains("|" & no & "|") AndAlso x.Contains("|20|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Sales_return_register_shows_a_return_and_its_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim r = SalesReturn(m)
                   Dim f = OpenFrom(Of SalesRetRegisterNew)(m.SalesReturnRegisterToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).First(Function(i) CLng(f.GridView1.GetRowCellValue(i, "Id")) = CLng(r("sh_id")))
                   Assert.Equal(Trim(CStr(r("sh_no"))), Trim(CStr(f.GridView1.GetRowCellValue(h, "BillNo"))))
                   f.GridView1.FocusedRowHandle = h
                   Press(f.GridControl1, Keys.Enter)
                   ' Only the first three fields are compared: code, name and the returned
                   ' quantity of 1.
                   Assert.Equal("RGP1|RG PEN|1", String.Join("|", Shown(f).Single().Split("|"c).Take(3)))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Sales_return_detailed_register_shows_the_lines_of_a_return()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim no = Trim(CStr(SalesReturn(m)("sh_no")))
                   Dim f = OpenFrom(Of SRetRegDet)(m.SalesReturnDetailedRegisterToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   Assert.Contains(Shown(f), Function(x) x.StartsWith(no & "|") AndAlso x.Contains("|RGP1|RG PEN|1|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Quotation_register_shows_the_quotations_of_a_customer()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim id = CLng(Quote()("sh_id"))
                   Dim f = OpenFrom(Of QTNRegNew)(m.QuotationRegisterToolStripMenuItem)
                   f.TxtCode.Text = "C001"
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   ' The quotation list is filtered to customer C001 by TxtCode before the date
                   ' range is applied.
                   Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).First(Function(i) CLng(f.GridView1.GetRowCellValue(i, "Id")) = id)
                   Assert.Equal(20.0, CDbl(f.GridView1.GetRowCellValue(h, "Net")))
                   f.GridView1.FocusedRowHandle = h
                   Press(f.GridControl1, Keys.Enter)
                   ' After Enter, the grid shows the quotation's one line, with RG PEN as its
                   ' second field.
                   Assert.Equal("RG PEN", Shown(f).Single().Split("|"c)(1))
                   Dim asked = Ui.Messages.Count
                   Press(f.GridControl1, Keys.Escape)
                   Assert.Equal(asked, Ui.Messages.Count) ' back to the list, without asking to exit
                   ' A customer code with no quotations leaves the grid bound to an empty table.
                   f.TxtCode.Text = "RGNONE"
                   f.BtnOk.PerformClick()
                   Assert.Empty(Shown(f))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Quotation_detailed_register_shows_the_lines_of_a_quotation()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim no = Trim(CStr(Quote()("sh_no")))
                   Dim f = OpenFrom(Of QuotDetReg)(m.ToolStripMenuquotdetreg)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   Assert.Contains(Shown(f), Function(x) x.StartsWith(no & "|") AndAlso x.Contains("|RGP1|RG PEN|2|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Quotation_status_shows_pending_and_closed_quotations_apart()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' Two quotations are saved, so one can stay pending while the other is marked
                   ' as billed.
                   Dim open = Trim(CStr(Quote()("sh_no")))
                   Dim closed = Trim(CStr(Quote()("sh_no")))
                   ' The second is closed as a bill made from it closes it.
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The second quotation is marked through sh_approvalflg and sh_billno, the
                   ' fields the status report reads.
                   Assert.True(Srv.fbUPDAquery(m_Constring, "update quothead set sh_approvalflg = 5, sh_billno = 'RGB1' where sh_no = '" & closed & "' and sh_brcod = 'HO'", "", ""))
                   Dim f = OpenFrom(Of QuoteStatus)(m.QuotationStatusToolStripMenuItem)
                   ShowDay(f.DtpFr, f.DtPto, f.BtnOk)
                   ' With the starting option, only the pending quotation is listed.
                   Assert.Contains(Shown(f), Function(x) x.StartsWith(open & "|") AndAlso x.Contains("|Pending|"))
                   Assert.DoesNotContain(Shown(f), Function(x) x.StartsWith(closed & "|"))
                   ' Index 1 switches to closed quotations. The row shows the bill number RGB1 set
                   ' above, and the pending quotation drops out.
                   f.CmbOpt.SelectedIndex = 1
                   f.BtnOk.PerformClick()
                   Assert.Contains(Shown(f), Function(x) x.StartsWith(closed & "|") AndAlso x.Contains("|Closed|RGB1"))
                   Assert.DoesNotContain(Shown(f), Function(x) x.StartsWith(open & "|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_register_keeps_the_focus_on_an_unknown_branch()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of DcRegister)(m.DCRegisterToolStripMenuItem)
                   ' An unknown branch code and the known HO are checked with opposite expected
                   ' results from the same field's leave handling.
                   Assert.True(TypeIn(f.txtBc, "RGX"))
                   f.txtBc.Text = "HO"
                   Assert.False(Leave(f.txtBc))
                   f.Close()
               End Sub)
    End Sub
End Class
