Imports allaNia

''' <summary>The sales reports (Inventory > Reports, and the accounts' sales register) over a bill
''' and a sales voucher the test writes through the program's client, dated 5 October 2026 (other
''' tests bill on the working date or in November).</summary>
Public Class SalesReportTests
    ''' <summary>
    ''' A fixed day, apart from the working date, so rows from other tests do not mix into the
    ''' totals checked here.
    ''' </summary>
    Private Shared ReadOnly Day As New Date(2026, 10, 5)

    Private Shared Sub Sql(s As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    ''' <summary>Bill SR1 to customer C001 by rep R01: 4 SRPEN for 200 that cost 150.</summary>
    Private Shared Sub Seed()
        ' Scalar returns text, so the count is compared with "0". The seed runs at most once per
        ' database.
        If Scalar("select count(*) from salhead where sh_no = 'SR1'") <> "0" Then Exit Sub
        Sql("insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_rc, sh_typ, sh_amt, sh_disamt, sh_tax, sh_cess, sh_coi) values ('SR1', '2026-10-05', 'HO', 'C001', 'SR CUSTOMER', 'R01', 0, 200, 0, 0, 0, 0)")
        ' The line cost of 37.5 for each of the 4 pens gives a cost of 150 against sales of 200,
        ' so the profit is 50, or 25 per cent of sales.
        Sql("insert into saldet (sd_shid, sd_dt, sd_slno, sd_pn, sd_uom, sd_qty, sd_frq, sd_un, sd_bun, sd_amt, sd_disamt, sd_lcost) select sh_id, sh_dt, 1, 'SRPEN', 'NOS', 4, 0, 1, 1, 200, 0, 37.5 from salhead where sh_no = 'SR1'")
    End Sub

    ''' <summary>The texts of a DataGridView's cells, one string per row.</summary>
    Private Shared Function GridRows(g As DataGridView) As List(Of String)
        ' This reads cell values from the DataGridView itself, not a bound DataTable, because
        ' these GP reports fill DgvRpt directly.
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value).Trim()))).ToList()
    End Function

    <Fact>
    Public Sub DateWiseGP_shows_the_day_s_sales_and_cost()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of GpDate)(m.DateWiseGPToolStripMenuItem)
                   f.DtpFr.Value = Day
                   f.DtpTo.Value = Day
                   f.BtnGenerate.PerformClick()
                   Dim r = GridRows(f.DgvRpt)
                   ' The day's row must carry both the sales of 200 and the cost of 150.
                   Assert.Contains(r, Function(x) x.StartsWith("05/10/2026|") AndAlso x.Contains("200") AndAlso x.Contains("150"))
                   Assert.Equal("Sales", f.DgvRpt.Columns("Sales").HeaderText)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub BillWiseGP_shows_the_bill_and_its_line()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of GpBil)(m.BillWiseGPToolStripMenuItem)
                   f.DtpFr.Value = Day
                   f.DtpTo.Value = Day
                   f.BtnGenerate.PerformClick()
                   Dim r = GridRows(f.DgvRpt)
                   Assert.Contains(r, Function(x) x.Contains("Bill No.:SR1 05/10/2026 SR CUSTOMER"))
                   ' 25.00 matches a profit of 50 over sales of 200.
                   Assert.Contains(r, Function(x) x.Contains("SRPEN") AndAlso x.Contains("25.00"))
                   Assert.Equal("Profit%", f.DgvRpt.Columns("Profitp").HeaderText)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub BillWiseGP_keeps_the_focus_on_an_unknown_rep()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of GpBil)(m.BillWiseGPToolStripMenuItem)
                   Assert.True(TypeIn(f.TxtRc, "NOREP9"))
                   f.TxtRc.Text = ""
                   ' As with the branch field in the registers, an unknown rep and an empty rep
                   ' are expected to give opposite results on leave.
                   Assert.False(Leave(f.TxtRc))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub RepwiseCusSales_shows_the_product_sold()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of RepwiseCusSales)(m.Repprosale)
                   f.DtpFr.Value = Day
                   f.DtpTo.Value = Day
                   f.BtnGenerate.PerformClick()
                   Dim r = GridRows(f.DgvRpt)
                   Assert.Contains(r, Function(x) x.Contains("SRPEN") AndAlso x.Contains("200"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CussalesNew_shows_the_bill_of_the_customer()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = OpenFrom(Of CussalesNew)(m.CustomerWiseSalesToolStripMenuItem)
                   f.DtpFr.Value = Day
                   f.DtPto.Value = Day
                   f.BtnOk.PerformClick()
                   Dim dt = CType(GridSource(f), DataTable)
                   ' The bill number SR1 may sit in any column, so each row is joined and searched
                   ' as a whole.
                   Assert.Contains(dt.Rows.Cast(Of DataRow)(), Function(x) String.Join("|", x.ItemArray.Select(Function(v) Convert.ToString(v).Trim())).Contains("SR1"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AcSalesRegNew_shows_the_party_and_net_of_a_sales_voucher()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("SRP1", "SR PARTY", "SD")
                   Account("SALES", "SALES ACCOUNT", "SA")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' The voucher is written only when no type 02 ledger entry exists for SRP1, so
                   ' reruns add no second voucher.
                   If Q("select 1 from ledger where le_vtyp = '02' and le_cod = 'SRP1'").Rows.Count = 0 Then
                       ' Columns are added in the exact order the Rows.Add calls below fill them,
                       ' all typed as String except le_cdt, which is a Date.
                       Dim t As New DataTable("Table")
                       For Each c In {"le_sn", "le_cod", "ac_nm", "le_rn", "le_DRamt", "le_CRamt", "le_rem"}
                           t.Columns.Add(c, GetType(String))
                       Next
                       t.Columns.Add("le_cdt", GetType(Date))
                       For Each c In {"le_flg", "le_pc", "pr_nm", "ac_untyp", "le_rc", "le_acid", "le_prid"}
                           t.Columns.Add(c, GetType(String))
                       Next
                       Dim p As New ClassAcmas, s As New ClassAcmas, br As New ClassBrmas
                       Call New ClassAcmasFn().GetAcmas("SRP1", p, Srv)
                       Call New ClassAcmasFn().GetAcmas("SALES", s, Srv)
                       Call New ClassBrmasFn().GetBrmas("HO", br, Srv)
                       ' The two entries balance: 150 debited to the party SRP1 and 150 credited
                       ' to SALES. Each entry carries the account's name, unit type and id, read
                       ' from the account master.
                       t.Rows.Add(1, "SRP1", p.Acnm, "", 150, 0, "", Day, "", "", "", p.AcUntyp, "", p.Acid, 0)
                       t.Rows.Add(2, "SALES", s.Acnm, "", 0, 150, "", Day, "", "", "", s.AcUntyp, "", s.Acid, 0)
                       Dim w As New IO.StringWriter
                       ' The table is serialized as XML, and that text is passed to AddSv as the
                       ' voucher detail.
                       t.WriteXml(w)
                       ' The next voucher number of type 02 is one above the highest, or 1 when
                       ' there is none.
                       Dim vn = CDbl(Q("select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = '02'").Rows(0)(0))
                       Call New ClassSVFn().AddSv(New ClassSV With {.Brcod = "HO", .Brid = br.Brid, .Nar = "SR SALE", .Ledt = Day, .Lern = "", .Vouno = vn, .Det = w.ToString(), .editdata = 0}, w.ToString(), Srv)
                   End If
                   Dim f = OpenFrom(Of AcSalesRegNew)(m.SalesRegisterToolStripMenuItem)
                   f.MskDtf.Value = Day
                   f.MskDtt.Value = Day
                   ' OptBill selects the bill-wise layout, which has the Party and Net columns
                   ' read below.
                   f.OptBill.Checked = True
                   f.BtnOk.PerformClick()
                   Dim dt = CType(GridSource(f), DataTable)
                   ' The row is found by party name, since the same day may hold other vouchers.
                   ' Its Net is the 150 written above.
                   Dim row = dt.Rows.Cast(Of DataRow)().First(Function(x) Convert.ToString(x("Party")).Contains("SR PARTY"))
                   Assert.Equal(150.0, CDbl(row("Net")))
                   f.Close()
               End Sub)
    End Sub
End Class
