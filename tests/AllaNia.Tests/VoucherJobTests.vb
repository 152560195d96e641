Imports allaNia

''' <summary>The voucher screens that VoucherTests leaves out: each entered through its own screen
''' as Mainform opens it, saved with CmdSave, read back from the ledger; the receipt screens and
''' Contravou that only the ledger's drill-down opens, shown with the voucher it opened.</summary>
Public Class VoucherJobTests
    ''' <summary>The voucher's ledger lines (code, side, amount) in line order.</summary>
    Private Shared Function Lines(vtyp As String, vn As Double) As DataTable
        ' Ordering by le_sn returns the lines in the order the program numbered them, so index i
        ' in Posted is the i-th posted line. vtyp is placed inside quotes and vn is placed as a
        ' bare number.
        Return Q("select le_sn, le_cod, le_tc, le_amt from ledger where le_vtyp='" & vtyp & "' and le_vn=" & vn & " order by le_sn")
    End Function

    ''' <summary>Asserts line i of the table: code, side (1 debit, 2 credit) and amount.</summary>
    Private Shared Sub Posted(t As DataTable, i As Integer, code As String, tc As String, amount As Double)
        ' The row count is checked first, so a missing line fails with Dump(t) as the message
        ' instead of an index error on Rows(i).
        Assert.True(t.Rows.Count > i, Dump(t))
        Assert.Equal(code, t.Rows(i)("le_cod").ToString())
        ' Only the side is trimmed before the compare, so trailing spaces in the stored "1" or "2"
        ' do not fail it. The code is compared exactly as stored.
        Assert.Equal(tc, t.Rows(i)("le_tc").ToString().Trim())
        ' The amount is compared as a Double after CDbl, with exact equality, so 500 matches a
        ' stored 500.00.
        Assert.Equal(amount, CDbl(t.Rows(i)("le_amt")))
    End Sub

    <Fact>
    Public Sub A_cash_payment_credits_cash_and_debits_the_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of Paymentvoucher)(m.Payment_Voucher)
                   ' The screen comes up with CASH already in its cash or bank box, so no cash
                   ' account is typed, and CASH is expected as the credit line below.
                   Assert.Equal("CASH", f.TxtCode.Text.Trim())
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   ' Column 1 takes the account code. The name that appears in column 2 confirms
                   ' that S001 was looked up.
                   Cell(f.KtFlex1, 1, 1, "S001")
                   Assert.StartsWith("BETA SUPPLIERS", f.KtFlex1.get_TextMatrix(1, 2))
                   ' On this screen column 5 takes the amount, and the total label shows it with
                   ' two decimals: 500 becomes "500.00".
                   Cell(f.KtFlex1, 1, 5, "500")
                   Assert.Equal("500.00", f.LblTotal.Text.Trim())
                   f.TxtNar.Text = "V2 PAYMENT"
                   f.CmdSave.PerformClick()
                   Dim t = Lines("03", vn)
                   Assert.Equal(2, t.Rows.Count)
                   Posted(t, 0, "CASH", "2", 500)
                   Posted(t, 1, "S001", "1", 500)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>The README's build gives allaNia.exe its layouts where its code reads them,
    ''' Application.StartupPath &amp; "\Reports" (the tests' own output has a copy of its own).</summary>
    <Fact>
    Public Sub The_program_s_own_output_holds_the_payment_voucher_s_layouts()
        ' The path goes five levels up from the test's base directory, then down to
        ' src/bin/Debug/net48, where the program's own build output lies.
        Dim exe = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../src/bin/Debug/net48"))
        Assert.True(IO.File.Exists(IO.Path.Combine(exe, "allaNia.exe")), exe)
        ' Only bare file names are compared, so CHEQUE1.RPT is looked for among the names that the
        ' CHEQUE*.RPT pattern returns.
        Assert.Contains("CHEQUE1.RPT", IO.Directory.GetFiles(exe & "\Reports", "CHEQUE*.RPT").Select(Function(f) IO.Path.GetFileName(f)))
        ' ReportDocument.Load throws on a missing or unreadable layout, and that throw alone fails
        ' the test, so no assertion follows.
        Call New CrystalDecisions.CrystalReports.Engine.ReportDocument().Load(exe & "\Reports\payVOU.rpt")
    End Sub

    <Fact>
    Public Sub A_payment_voucher_keeps_a_party_out_of_its_cash_or_bank_box()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of Paymentvoucher)(m.Payment_Voucher)
                   ' S001's True and BANK1's False, with CITY BANK then shown in the label, go
                   ' with the party refused and the bank taken. The same pattern appears in the
                   ' unknown-account test in UnAdjRctTests.
                   Assert.True(TypeIn(f.TxtCode, "S001"))
                   Assert.False(TypeIn(f.TxtCode, "BANK1"))
                   Assert.Equal("CITY BANK", f.LblCabank.Text.Trim())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_contra_typed_into_the_grid_debits_the_bank_and_credits_each_line_and_the_ledger_opens_it_in_Contravou()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' Two accounts are set up: V2CB with group BA as the bank being debited, and
                   ' V2CC with group CA as a second credit line beside CASH.
                   Account("V2CB", "V2 CONTRA BANK", "BA")
                   Account("V2CC", "V2 CONTRA CASH", "CA")
                   Dim f = OpenFrom(Of ContraXgrid)(m.Contravoucher)
                   f.Txtvou.Focus()
                   ' vn is read once the number box has the focus, before anything else is
                   ' entered, and is used later to find the posted lines.
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtCode.Focus()
                   ' The bank is set by focusing the box and assigning its text, not through
                   ' TypeIn.
                   f.TxtCode.Text = "V2CB"
                   ' Each line as typed: the account (Enter looks it up and keeps the line), its branch, its amount.
                   Dim g = Inner(f.GridControl2)
                   ' The two lines, 220 and 30, add up to the 250 that is posted as the single
                   ' debit to V2CB.
                   For Each l In {New With {.Code = "CASH", .Amt = "220"}, New With {.Code = "V2CC", .Amt = "30"}}
                       ' Each pass writes into the grid's last row, so the second line goes under
                       ' the first once Enter has kept the first.
                       Dim r = g.RowCount - 1
                       Type(g, r, "AcCode", l.Code)
                       Type(g, r, "Branch", "HO")
                       Type(g, r, "CrAmount", l.Amt)
                   Next
                   f.CmdSave.PerformClick()
                   f.Close()
                   ' Contras are type "60". The bank debit comes first at 250, then the credit
                   ' lines in the order they were typed.
                   Dim t = Lines("60", vn)
                   Assert.Equal(3, t.Rows.Count)
                   Posted(t, 0, "V2CB", "1", 250)
                   Posted(t, 1, "CASH", "2", 220)
                   Posted(t, 2, "V2CC", "2", 30)
                   ' DrillDown focuses the last V2CB row of type "60" in the ledger grid and
                   ' presses Enter on it.
                   DrillDown(m, "V2CB", "60")
                   Ui.Until(Function() Ui.Open(Of Contravou)() IsNot Nothing AndAlso Ui.Open(Of Contravou)().Visible)
                   Dim c = Ui.Open(Of Contravou)()
                   ' The number box sends itself a TAB to load the voucher; under Xvfb with no window manager
                   ' Mono finds no active window and drops SendKeys' keys, so the test presses Tab itself.
                   Ui.Until(Function() Val(c.Txtvou.Text) = vn, 10)
                   ' The box is left by hand only while it still holds the focus. Where its own
                   ' TAB did arrive, the focus has already moved on and no second leave is made.
                   If c.Txtvou.Focused Then Leave(c.Txtvou)
                   ' CASH in row 1, column 1 is taken as the sign that the voucher's lines are in
                   ' the grid; the bank itself comes back in TxtCode.
                   Ui.Until(Function() c.KtFlex1.get_TextMatrix(1, 1) = "CASH", 10)
                   Assert.Equal(vn, Val(c.Txtvou.Text))
                   Assert.Equal("V2CB", c.TxtCode.Text.Trim())
                   ' A line typed under it: the account's name comes back and the total takes the amount.
                   Cell(c.KtFlex1, 2, 1, "BANK1")
                   ' StartsWith checks only the start of the name cell that the lookup filled.
                   Assert.StartsWith("CITY BANK", c.KtFlex1.get_TextMatrix(2, 2))
                   Cell(c.KtFlex1, 2, 3, "HO")
                   Cell(c.KtFlex1, 2, 5, "30")
                   ' Row 1 keeps CASH's 220, so with 30 on row 2 the total comes to 250.
                   Assert.Equal(250.0, Val(c.LblTotal.Text))
                   c.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_sales_voucher_debits_the_customer_and_credits_sales()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2SA", "V2 SALES", "SA")
                   Dim f = OpenFrom(Of Salesvoucher)(m.Sales_Voucher)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   ' On this screen column 5 is the debit and column 6 the credit, as the posted
                   ' sides show. The journal screen uses columns 4 and 5 instead.
                   Cell(f.KtFlex1, 1, 1, "C001")
                   Cell(f.KtFlex1, 1, 5, "510")
                   Cell(f.KtFlex1, 2, 1, "V2SA")
                   Cell(f.KtFlex1, 2, 6, "510")
                   f.CmdSave.PerformClick()
                   ' Sales are type "02": the customer debited and V2SA credited, both 510.
                   Dim t = Lines("02", vn)
                   Assert.Equal(2, t.Rows.Count)
                   Posted(t, 0, "C001", "1", 510)
                   Posted(t, 1, "V2SA", "2", 510)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_sales_return_voucher_credits_the_customer()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2SA", "V2 SALES", "SA")
                   Dim f = OpenFrom(Of SalesReturnvoucher)(m.Sales_Return)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   ' V2SA goes in the debit column (5) and the customer in the credit column (6),
                   ' the reverse of the sales voucher.
                   Cell(f.KtFlex1, 1, 1, "V2SA")
                   Cell(f.KtFlex1, 1, 5, "120")
                   Cell(f.KtFlex1, 2, 1, "C001")
                   Cell(f.KtFlex1, 2, 6, "120")
                   f.CmdSave.PerformClick()
                   ' Sales returns are type "07": V2SA on side 1 and C001 on side 2, both 120.
                   Dim t = Lines("07", vn)
                   Assert.Equal(2, t.Rows.Count)
                   Posted(t, 0, "V2SA", "1", 120)
                   Posted(t, 1, "C001", "2", 120)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_purchase_voucher_credits_the_supplier_with_its_bill_and_debits_purchases()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2PU", "V2 PURCHASES", "PU")
                   Dim f = OpenFrom(Of Purchasevoucher)(m.Purchase_Voucher)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   ' False goes with S001 being taken into the header box, so the supplier comes
                   ' from the header and not from a grid line.
                   Assert.False(TypeIn(f.TxtCode, "S001"))
                   ' The bill number goes in TxtRem; it is checked in the ledger and again after
                   ' the voucher is reopened.
                   f.TxtRem.Text = "PB-17"
                   Cell(f.KtFlex1, 1, 1, "V2PU")
                   ' Only one grid line is entered. The 640 debit to V2PU is balanced by the
                   ' supplier's 640 credit from the header, which is posted as the first line.
                   Cell(f.KtFlex1, 1, 5, "640")
                   f.CmdSave.PerformClick()
                   Dim t = Lines("04", vn)
                   Assert.Equal(2, t.Rows.Count)
                   Posted(t, 0, "S001", "2", 640)
                   Posted(t, 1, "V2PU", "1", 640)
                   ' The bill number is read from le_rn of the line with le_sn 0. Rows(0)(0)
                   ' throws, and so fails the test, if no such line exists.
                   Assert.Equal("PB-17", Q("select le_rn from ledger where le_vtyp='04' and le_sn=0 and le_vn=" & vn).Rows(0)(0).ToString())
                   ' Reopened by its number (typed, then the box left), it shows its bill number again.
                   f.Txtvou.Focus()
                   f.Txtvou.Text = vn.ToString()
                   f.TxtCode.Focus()
                   Assert.Equal("PB-17", f.TxtRem.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_purchase_return_voucher_debits_the_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2PU", "V2 PURCHASES", "PU")
                   Dim f = OpenFrom(Of PurchaseReturnvoucher)(m.Purchase_Return)
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   Assert.False(TypeIn(f.TxtCode, "S001"))
                   Cell(f.KtFlex1, 1, 1, "V2PU")
                   Cell(f.KtFlex1, 1, 5, "90")
                   f.CmdSave.PerformClick()
                   ' Purchase returns are type "06": the supplier debited 90 and V2PU credited 90,
                   ' the reverse of "04".
                   Dim t = Lines("06", vn)
                   Assert.Equal(2, t.Rows.Count)
                   Posted(t, 0, "S001", "1", 90)
                   Posted(t, 1, "V2PU", "2", 90)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>A line typed into a branchwise screen's grid: the account, its branch, its amount, each with Enter.</summary>
    Private Shared Sub GridLine(grid As DevExpress.XtraGrid.GridControl, code As String, col As String, amount As String)
        ' Each call writes into the grid's last row. The branch is always HO, and col chooses the
        ' column, CrAmount or DrAmount.
        Dim g = Inner(grid)
        Dim r = g.RowCount - 1
        Type(g, r, "AcCode", code)
        Type(g, r, "Branch", "HO")
        Type(g, r, col, amount)
    End Sub

    <Fact>
    Public Sub Receipt_voucher_advanced_debits_cash_and_credits_the_customer_as_type_50()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRRctvouAdvXgrid)(m.ReceiptVocuherAdvanced)
                   ' PerformClick raises no click on a disabled button, so this check keeps a
                   ' silent non-save from passing as a save.
                   Assert.True(f.CmdSave.Enabled)
                   ' CASH in the header becomes the receipt's debit side.
                   TypeIn(f.TxtCode, "CASH")
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   TypeIn(f.TxtBc, "HO")
                   ' The customer's amount goes in CrAmount, so C001 is credited 415.
                   GridLine(f.GridControl2, "C001", "CrAmount", "415")
                   f.CmdSave.PerformClick()
                   Dim t = Lines("50", vn)
                   Assert.Equal(2, t.Rows.Count)
                   Posted(t, 0, "CASH", "1", 415)
                   Posted(t, 1, "C001", "2", 415)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Payment_voucher_advanced_credits_the_bank_and_debits_the_supplier_as_type_55()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPayvouAdvXgrid)(m.PaymentvoucherADV)
                   Assert.True(f.CmdSave.Enabled)
                   ' BANK1 in the header becomes the payment's credit side.
                   TypeIn(f.TxtCode, "BANK1")
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   TypeIn(f.TxtBc, "HO")
                   ' The supplier's amount goes in DrAmount, so S001 is debited 235.
                   GridLine(f.GridControl2, "S001", "DrAmount", "235")
                   f.CmdSave.PerformClick()
                   Dim t = Lines("55", vn)
                   Assert.Equal(2, t.Rows.Count)
                   Posted(t, 0, "BANK1", "2", 235)
                   Posted(t, 1, "S001", "1", 235)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>A collection of type vtyp (Ca cash, CC cheque) from party, saved through the program's
    ''' ClassAcRctFn with the head row its screen writes (no bills settled).</summary>
    Private Shared Sub Collect(vtyp As String, party As String, amount As Double, chq As String)
        ' DataTable.WriteXml throws when a table has no name, so both tables are given the name
        ' "Table".
        Dim h As New DataTable("Table"), d As New DataTable("Table")
        ' Every header column is a String, so the dates and the amount go into the XML as text.
        For Each c In {"H_DT", "H_OBC", "H_BRCOD", "H_CUCOD", "H_RC", "H_CHENO", "H_CHDT", "H_AMT", "H_REP", "H_CDT", "H_FLG"}
            h.Columns.Add(c, GetType(String))
        Next
        ' The detail table gets its columns but no rows, which is how the collection settles no
        ' bills.
        For Each c In {"C_SNO", "C_BNO", "C_BDT", "C_AMT", "C_DIS", "C_BC", "C_BRCOD", "C_COD", "C_DT"}
            d.Columns.Add(c, GetType(String))
        Next
        ' One date string, from m_Date in yyyy-MM-dd form, fills H_DT, H_CHDT and H_CDT.
        Dim dt = Format(m_Date, "yyyy-MM-dd")
        ' Values follow the column order above. H_OBC is BANK1 only for a cheque and empty for
        ' cash; H_CHENO carries chq.
        h.Rows.Add(dt, If(vtyp = "CC", "BANK1", ""), "HO", party, "", chq, dt, amount, "", dt, "")
        Dim hw As New IO.StringWriter, dw As New IO.StringWriter
        h.WriteXml(hw) : d.WriteXml(dw)
        ' CR_RCTNO is left empty. The header and detail go in as their XML strings.
        Dim r As New ClassAcRct With {.CR_RCTNO = "", .HDET = hw.ToString(), .TDET = dw.ToString()}
        ' "CC" goes to Addchrct, and any other vtyp (here "Ca") goes to Addcashrct, each with 0, 0
        ' and branch HO.
        If vtyp = "CC" Then Call New ClassAcRctFn().Addchrct(r, 0, 0, "HO") Else Call New ClassAcRctFn().Addcashrct(r, 0, 0, "HO")
    End Sub

    ''' <summary>Opens the ledger of code and presses Enter on its last line of voucher type vtyp.</summary>
    Private Shared Sub DrillDown(m As Mainform, code As String, vtyp As String)
        Dim f = OpenFrom(Of LedgerNew)(m.Ledger)
        TypeIn(f.TxtCode, code)
        ' The branch is set as text and then left, so that its leave handling runs as it would
        ' after typing.
        f.txtBc.Text = "HO"
        Leave(f.txtBc)
        ' A fixed year-long range is used, so the rows a test posts fall inside it.
        f.MskDtf.Value = New Date(2026, 4, 1)
        f.MskDtt.Value = New Date(2027, 3, 31)
        f.BtnOk.PerformClick()
        ' Last picks the final matching row in grid order, and throws, failing the test, when no
        ' row has that voucher type.
        Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).Last(Function(i) Convert.ToString(f.GridView1.GetRowCellValue(i, "s_vtyp")) = vtyp)
        f.GridView1.FocusedRowHandle = h
        Dim g = Inner(f.GridControl1)
        g.Focus()
        ' Enter on the focused row is what opens the voucher behind it.
        Key(g, Keys.Enter)
    End Sub

    <Fact>
    Public Sub The_ledger_s_drill_down_opens_a_cash_collection_in_CashRctMST()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2CR", "V2 CASH PARTY", "SD")
                   ' The collection is saved straight through ClassAcRctFn, with no screen, and is
                   ' then reached only through the ledger.
                   Collect("Ca", "V2CR", 140, "")
                   DrillDown(m, "V2CR", "Ca")
                   Ui.Until(Function() Ui.Open(Of CashRctMST)() IsNot Nothing AndAlso Ui.Open(Of CashRctMST)().Visible)
                   Dim c = Ui.Open(Of CashRctMST)()
                   Ui.Until(Function() c.TxtCustCode.Text = "V2CR", 10)
                   ' 140 is the amount written into H_AMT by Collect.
                   Assert.Equal(140.0, Val(c.TxtAmt.Text))
                   c.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_ledger_s_drill_down_opens_a_cheque_collection_in_ChRCTMST()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2CQ", "V2 CHEQUE PARTY", "SD")
                   ' "CC" sends the collection through Addchrct, with BANK1 as H_OBC and V2CH1 as
                   ' its cheque number.
                   Collect("CC", "V2CQ", 160, "V2CH1")
                   DrillDown(m, "V2CQ", "CC")
                   Ui.Until(Function() Ui.Open(Of ChRCTMST)() IsNot Nothing AndAlso Ui.Open(Of ChRCTMST)().Visible)
                   Dim c = Ui.Open(Of ChRCTMST)()
                   Ui.Until(Function() c.TxtCustCode.Text = "V2CQ", 10)
                   Assert.Equal(160.0, Val(c.TxtAmt.Text))
                   ' The cheque number comes back from H_CHENO.
                   Assert.Equal("V2CH1", c.TxtCheno.Text.Trim())
                   c.Close()
               End Sub)
    End Sub

    ''' <summary>A note's grid lines, each typed as a user types it: the account, Enter, the amount, Enter.</summary>
    Private Shared Sub NoteLines(g As DataGridView, ParamArray lines() As Object)
        ' Arguments come in pairs of code and amount, each pair on row i \ 2: ("V2SA", 75, "V2SB",
        ' 25) gives row 0 V2SA/75 and row 1 V2SB/25. An odd count makes lines(i + 1) run past the
        ' end.
        For i = 0 To lines.Length - 1 Step 2
            Type(g, i \ 2, "le_cod", CStr(lines(i)))
            Type(g, i \ 2, "le_amt", CStr(lines(i + 1)))
        Next
    End Sub

    <Fact>
    Public Sub A_credit_note_typed_into_its_grid_credits_the_customer()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2SA", "V2 SALES", "SA")
                   Account("V2SB", "V2 SALES 2", "SA")
                   Dim f = OpenFrom(Of CRNote)(m.Crnote)
                   f.TxtVou.Select()
                   Dim vn = Val(f.TxtVou.Text)
                   ' The number box is left before the party is typed.
                   Leave(f.TxtVou)
                   TypeIn(f.txtcode, "C001")
                   TypeIn(f.txtBc, "HO")
                   NoteLines(f.DgvVehicle, "V2SA", 75, "V2SB", 25)
                   f.CmdSave.PerformClick()
                   ' Credit notes are type "OC": the customer credited 75 + 25 = 100, each sales
                   ' account debited its own amount.
                   Dim t = Lines("OC", vn)
                   Assert.Equal(3, t.Rows.Count)
                   Posted(t, 0, "C001", "2", 100)
                   Posted(t, 1, "V2SA", "1", 75)
                   Posted(t, 2, "V2SB", "1", 25)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_debit_note_typed_into_its_grid_debits_the_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2PU", "V2 PURCHASES", "PU")
                   Account("V2PV", "V2 PURCHASES 2", "PU")
                   Dim f = OpenFrom(Of DRNote)(m.DrNote)
                   f.TxtVou.Select()
                   Dim vn = Val(f.TxtVou.Text)
                   Leave(f.TxtVou)
                   TypeIn(f.txtcode, "S001")
                   TypeIn(f.txtBc, "HO")
                   NoteLines(f.DgvVehicle, "V2PU", 65, "V2PV", 15)
                   f.CmdSave.PerformClick()
                   ' Debit notes are type "OD": the supplier debited 65 + 15 = 80, each purchase
                   ' account credited its own amount.
                   Dim t = Lines("OD", vn)
                   Assert.Equal(3, t.Rows.Count)
                   Posted(t, 0, "S001", "1", 80)
                   Posted(t, 1, "V2PU", "2", 65)
                   Posted(t, 2, "V2PV", "2", 15)
                   f.Close()
               End Sub)
    End Sub
    <Fact>
    Public Sub A_stock_adjustment_takes_the_chosen_batchs_rate_into_the_report()
        Ui.Run(Sub() Admin())
        ' Old P941 stock and product rows are deleted first, so one batch B1 of 10 is left at HO,
        ' with three rates: 11, 15 and 12.5. The insert takes st_pmid from the new promas row.
        Assert.True(New DBService.DBService With {.Url = m_URL}.fbUPDAquery(m_Constring, "delete from stomas where st_cod = 'P941'; delete from promas where pm_cod = 'P941'; " &
            "insert into promas (pm_cod, pm_nm, pm_cc, pm_un) values ('P941', 'ADJ SOAP', 'GEN', 1); " &
            "insert into stomas (st_cod, st_pmid, st_brcod, st_bn, st_qty, st_prt, st_srt, st_nrt) select 'P941', pm_id, 'HO', 'B1', 10, 11, 15, 12.5 from promas where pm_cod = 'P941'", "", ""))
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of StkAdj)(m.StockAdjustmentToolStripMenuItem)
                   f.TxtPc.Focus()
                   f.TxtPc.Text = "P941"
                   f.TxtAqty.Focus()
                   f.TxtAqty.Text = "2"
                   ' The line is added with quantity 2 in TxtAqty.
                   f.BtnIadd.PerformClick()
                   ' The batch list shows; Enter on its batch adds the line.
                   f.Liststock.Items(0).Selected = True
                   f.Liststock.Items(0).Focused = True
                   Key(f.Liststock, Keys.Enter)
                   ' Exactly one grid line may carry P941.
                   Assert.Equal(1, f.DgvVehicle.Rows.Cast(Of DataGridViewRow)().Count(Function(x) Convert.ToString(x.Cells("ad_spcod").Value) = "P941"))
                   f.CmdUpdate.PerformClick()
                   ' ToList copies the viewers first, because closing a form while still
                   ' enumerating OpenForms would change the collection under the loop.
                   For Each v In Application.OpenForms.OfType(Of Rpt_Viewer)().ToList()
                       v.Close()
                   Next
                   f.Close()
                   Dim l = OpenFrom(Of StkAdjListNew)(m.StockAdjustmentReportToolStripMenuItem)
                   ' The report range runs from the day before m_Date to m_Date, which covers the
                   ' adjustment just saved.
                   l.DtpFr.Value = m_Date.AddDays(-1)
                   l.DtPto.Value = m_Date
                   l.txtBc.Text = "HO"
                   l.BtnOk.PerformClick()
                   Dim t = CType(l.DgvAdj.DataSource, DataTable)
                   ' Single fails on none or on more than one P941 row.
                   Dim r = t.Rows.Cast(Of DataRow)().Single(Function(x) Convert.ToString(x("ad_cod")) = "P941")
                   ' 12.5 is the batch's st_nrt, not its 11 or 15, and 2 × 12.5 gives the 25
                   ' value.
                   Assert.Equal(12.5, CDbl(r("ad_rate")))
                   Assert.Equal(25.0, CDbl(r("ad_value")))
                   l.Close()
               End Sub)
    End Sub
End Class

''' <summary>Post-dated cheques issued (Transactions > PDC Out, the PDC Out Register, PDC
''' Realisation): a cheque issued through PDCOUT, listed in the register with its status,
''' realised into its bank.</summary>
Public Class PdcOutTests
    ''' <summary>A bank with its PDC out account (PDC setting), made once.</summary>
    Private Shared Sub Bank()
        ' V2OB is the bank (group BA) and V2OP is its PDC out account (group CUL).
        Account("V2OB", "V2 OUT BANK", "BA")
        Account("V2OP", "V2 PDC OUT", "CUL")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' Looks up ac_id by account code. Rows(0) throws if the code is missing.
        Dim id = Function(c As String) CDbl(Q("select ac_id from acmas where ac_cod='" & c & "'").Rows(0)(0))
        ' The setting links V2OB to V2OP for cheques out; the in side is left empty, with id 0.
        Call New ClassPDCFn().Add_pdcset(New ClassPDC With {.Bankcod = "V2OB", .BankId = id("V2OB"), .Incod = "", .Inid = 0, .Outcod = "V2OP", .OUtid = id("V2OP")}, Srv)
    End Sub

    ''' <summary>Issues a cheque to S001 through the PDC Out screen; returns its voucher number.</summary>
    Private Shared Function Issue(m As Mainform, chq As String, amount As Double) As Double
        Dim f = OpenFrom(Of PDCOUT)(m.pdcout)
        f.Txtvou.Select()
        Dim vn = Val(f.Txtvou.Text)
        TypeIn(f.TxtCode, "V2OP")
        ' Row 1 takes the party in column 1, the cheque number in 3, a cheque date 20 days after
        ' m_Date in dd/MM/yyyy form in 4, and the amount in 5.
        Cell(f.KtFlex1, 1, 1, "S001")
        Cell(f.KtFlex1, 1, 3, chq)
        Cell(f.KtFlex1, 1, 4, Format(m_Date.AddDays(20), "dd/MM/yyyy"))
        Cell(f.KtFlex1, 1, 5, amount.ToString())
        f.CmdSave.PerformClick()
        f.Close()
        ' vn was read before the save and is returned as the voucher number the cheque was saved
        ' under.
        Return vn
    End Function

    ''' <summary>The register's row of cheque chq, read from the PDC Out Register.</summary>
    Private Shared Function RegisterRow(m As Mainform, chq As String) As DataRow
        Dim f = OpenFrom(Of PDCOutreg)(m.PDCOutRegisterToolStripMenuItem)
        f.Optdt.Checked = True
        f.txtBc.Text = "HO"
        f.MskDtf.Value = New Date(2026, 4, 1)
        f.MskDtt.Value = New Date(2027, 3, 31)
        f.BtnOk.PerformClick()
        Dim t = CType(GridSource(f), DataTable)
        f.Close()
        ' The row is found by its cheque number in LE_RN. SingleOrDefault gives Nothing when there
        ' is none and throws when there are two.
        Dim r = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(x) x("LE_RN").ToString() = chq)
        Assert.True(r IsNot Nothing, Dump(t))
        Return r
    End Function

    <Fact>
    Public Sub A_PDC_issued_is_posted_as_PO_and_listed_in_the_register_as_pending()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Bank()
                   ' Mod binds tighter than &, so the ticks' last six digits follow "V2Q" and keep
                   ' the cheque number apart between runs.
                   Dim chq = "V2Q" & DateTime.Now.Ticks Mod 1000000
                   Dim vn = Issue(m, chq, 275)
                   ' Issued PDCs are type "PO": V2OP credited 275 and S001 debited.
                   Dim led = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp='PO' and le_vn=" & vn & " order by le_sn")
                   Assert.Equal(2, led.Rows.Count)
                   Assert.Equal("V2OP", led.Rows(0)("le_cod").ToString())
                   Assert.Equal("2", led.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(275.0, CDbl(led.Rows(0)("le_amt")))
                   Assert.Equal("S001", led.Rows(1)("le_cod").ToString())
                   Assert.Equal("1", led.Rows(1)("le_tc").ToString().Trim())
                   Dim r = RegisterRow(m, chq)
                   Assert.Equal("V2 OUT BANK", r("BANK").ToString())
                   Assert.Equal(275.0, CDbl(r("LE_AMT")))
                   ' A blank LE_FLG is how the register marks the cheque as still pending.
                   Assert.Equal("", r("LE_FLG").ToString().Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub PDC_realisation_credits_the_bank_with_an_issued_cheque_and_the_register_shows_it_realised()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Bank()
                   Dim chq = "V2R" & DateTime.Now.Ticks Mod 1000000
                   Issue(m, chq, 185)
                   Dim f = OpenFrom(Of PDCReal)(m.PDCRealisationToolStripMenuItem)
                   ' OptOut lists issued cheques for realisation.
                   f.OptOut.Checked = True
                   TypeIn(f.TxtBank, "V2OB")
                   f.TxtBc.Text = "HO"
                   Leave(f.TxtBc)
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = CType(f.DgvPdc.DataSource, DataTable)
                   Dim r = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(x) x("LE_RN").ToString() = chq)
                   Assert.True(r IsNot Nothing, Dump(t))
                   ' The grid row is matched by reference to the DataRow found above.
                   Dim gr = f.DgvPdc.Rows.Cast(Of DataGridViewRow)().First(Function(x) CType(x.DataBoundItem, DataRowView).Row Is r)
                   ' GetCellDisplayRectangle gives an empty rectangle for a cell that is not
                   ' displayed, so the row is scrolled into view first.
                   f.DgvPdc.FirstDisplayedScrollingRowIndex = gr.Index
                   ' A click on the row's box ticks it; a click on Save takes the focus from the grid, which commits the tick.
                   Dim rc = f.DgvPdc.GetCellDisplayRectangle(f.DgvPdc.Columns("Sel").Index, gr.Index, False)
                   Click(f.DgvPdc, rc.X + rc.Width \ 2, rc.Y + rc.Height \ 2)
                   f.dtpdt.Value = m_Date
                   Click(f.CmdSave)
                   ' The inner query finds the PR voucher by the cheque number in le_rn (limit 1),
                   ' then the outer query takes all of its lines.
                   Dim pr = Q("select le_cod, le_tc, le_amt from ledger where le_vtyp='PR' and le_vn=(select le_vn from ledger where le_vtyp='PR' and le_rn='" & chq & "' limit 1) order by le_sn")
                   Assert.Equal(2, pr.Rows.Count)
                   ' Realisation credits the bank 185 and debits V2OP, clearing the PDC out
                   ' account.
                   Assert.Equal("V2OB", pr.Rows(0)("le_cod").ToString())
                   Assert.Equal("2", pr.Rows(0)("le_tc").ToString().Trim())
                   Assert.Equal(185.0, CDbl(pr.Rows(0)("le_amt")))
                   Assert.Equal("V2OP", pr.Rows(1)("le_cod").ToString())
                   Assert.Equal("1", pr.Rows(1)("le_tc").ToString().Trim())
                   f.Close()
                   ' After realisation the register shows the cheque with flag "P".
                   Assert.Equal("P", RegisterRow(m, chq)("LE_FLG").ToString().Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub PDC_realisation_refuses_a_blank_bank()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of PDCReal)(m.PDCRealisationToolStripMenuItem)
                   f.TxtBank.Text = ""
                   ' The message count is taken before saving, so the message that follows can be
                   ' told apart from earlier ones.
                   Dim before = Ui.Messages.Count
                   f.CmdSave.PerformClick()
                   Ui.Until(Function() Ui.Messages.Count > before)
                   Assert.Equal("Bank Blank ! Cannot Save", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub
End Class

''' <summary>Books > Unadjusted Receipt: what customers paid on account, not set against a bill.</summary>
Public Class UnAdjRctTests
    <Fact>
    Public Sub Unadjusted_receipt_lists_a_receipt_on_account_under_its_customer()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V2UC", "V2 UNADJ CUSTOMER", "SD")
                   ' Ticks Mod 1000000 makes a reference that is new on each run, so
                   ' SingleOrDefault meets only this receipt.
                   Dim ref = "V2U" & DateTime.Now.Ticks Mod 1000000
                   Dim vn = PostReceipt(m_Date, "V2UC", 333, ref)
                   Dim f = OpenFrom(Of UnAdjRct)(m.UnadjustedReceiptToolStripMenuItem)
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim t = CType(GridSource(f), DataTable)
                   Dim r = t.Rows.Cast(Of DataRow)().SingleOrDefault(Function(x) x("s_no").ToString() = ref)
                   Assert.True(r IsNot Nothing, Dump(t))
                   ' The receipt is listed as "Rv " followed by its voucher number.
                   Assert.Equal("Rv " & vn, r("s_vn").ToString())
                   ' UCase makes the name check ignore case.
                   Assert.StartsWith("V2 UNADJ CUSTOMER", UCase(r("s_des").ToString()))
                   Assert.Equal(333.0, CDbl(r("s_dr")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Unadjusted_receipt_keeps_an_unknown_account_in_its_box()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of UnAdjRct)(m.UnadjustedReceiptToolStripMenuItem)
                   ' True goes with the unknown code being refused.
                   Assert.True(TypeIn(f.TxtCode, "V2NOSUCH"))
                   Assert.False(TypeIn(f.TxtCode, "C001"))
                   ' C001 is taken and its name shows in the label.
                   Assert.StartsWith("ALPHA STORES", f.LblAcnm.Text)
                   f.Close()
               End Sub)
    End Sub
End Class
