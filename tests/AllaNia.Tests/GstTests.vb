Imports allaNia

''' <summary>GST returns and e-invoices over two bills the test writes through the program's client.</summary>
Public Class GstTests
    ''' <summary>
    ''' The time to the millisecond gives the registered bill a new number each run; it still starts
    ''' with GT, so Seed clears it on the next run.
    ''' </summary>
    Shared ReadOnly B1 As String = "GT1" & DateTime.Now.ToString("HHmmssfff")

    Private Shared Sub Sql(s As String)
        Dim Srv As New DBService.DBService
        Srv.Url = m_URL
        ' Each statement is asserted, with the SQL itself as the failure message.
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    ''' <summary>A bill to a registered customer (two rates) and one to a walk-in customer, in November
    ''' (other tests bill on the working date), and a walk-in bill cancelled (flag 'C') that no return counts.</summary>
    Private Shared Sub Seed()
        ' Any earlier GT bill is deleted before the rewrite: e-invoices first, then lines, then
        ' headers.
        Sql("delete from einvoice where ei_billno like 'GT%'")
        Sql("update brmas set br_gstn = '32AAAAA0000A1Z5' where br_cod = 'HO'")
        Sql("delete from saldet where sd_shid in (select sh_id from salhead where sh_no like 'GT%')")
        Sql("delete from salhead where sh_no like 'GT%'")
        ' C001's address gets a GSTIN, which B2B below reports as that bill's GSTIN.
        Sql("update acaddress set ad_stno = '32ABCDE1234F1Z5', ad_state = '32' where ad_acid = (select ac_id from acmas where ac_cod = 'C001')")
        ' B1: 1000 of SOAP at 18% with 90 CGST and 90 SGST plus 250 of RICE at 0%, so sh_amt 1250
        ' and sh_tax 180.
        Sql("insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_typ, sh_amt, sh_disamt, sh_tax, sh_cess, sh_coi) values ('" & B1 & "', '2026-11-01', 'HO', 'C001', 'ALPHA STORES', 0, 1250, 0, 180, 0, 0)")
        Sql("insert into saldet (sd_shid, sd_pn, sd_hsn, sd_uom, sd_qty, sd_stper, sd_amt, sd_taxamt, sd_cessamt, sd_igstamt, sd_cgstamt, sd_sgstamt) select sh_id, 'SOAP', '3401', 'NOS', 10, 18, 1000, 180, 0, 0, 90, 90 from salhead where sh_no = '" & B1 & "'")
        Sql("insert into saldet (sd_shid, sd_pn, sd_hsn, sd_uom, sd_qty, sd_stper, sd_amt, sd_taxamt, sd_cessamt, sd_igstamt, sd_cgstamt, sd_sgstamt) select sh_id, 'RICE', '1006', 'KGS', 5, 0, 250, 0, 0, 0, 0, 0 from salhead where sh_no = '" & B1 & "'")
        ' GT2 to the walk-in customer: 2 SOAP for 210 with a discount of 10 and tax 36 = 18 + 18.
        Sql("insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_typ, sh_amt, sh_disamt, sh_tax, sh_cess, sh_coi) values ('GT2', '2026-11-02', 'HO', 'CASH', 'WALK IN', 0, 210, 10, 36, 0, 0)")
        Sql("insert into saldet (sd_shid, sd_pn, sd_hsn, sd_uom, sd_qty, sd_stper, sd_amt, sd_taxamt, sd_cessamt, sd_igstamt, sd_cgstamt, sd_sgstamt, sd_disamt) select sh_id, 'SOAP', '3401', 'NOS', 2, 18, 210, 36, 0, 0, 18, 18, 10 from salhead where sh_no = 'GT2'")
        ' GT3 carries sh_flg 'C' with 5 SOAP; the HSN totals below show it left out.
        Sql("insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_typ, sh_amt, sh_tax, sh_flg) values ('GT3', '2026-11-03', 'HO', 'CASH', 'WALK IN', 0, 500, 90, 'C')")
        Sql("insert into saldet (sd_shid, sd_pn, sd_hsn, sd_uom, sd_qty, sd_stper, sd_amt, sd_taxamt, sd_cgstamt, sd_sgstamt) select sh_id, 'SOAP', '3401', 'NOS', 5, 18, 500, 90, 45, 45 from salhead where sh_no = 'GT3'")
    End Sub

    Private Shared Function Open(Of T As {Form, New})(m As Mainform) As T
        ' The form is made directly and shown as an MDI child of the main form, without going
        ' through a menu.
        Dim f As New T
        f.MdiParent = m
        f.Show()
        Return f
    End Function

    Private Shared Function Rows(g As DataGridView) As Integer
        ' The grid's placeholder new row is not counted.
        Return g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub B2B_lists_each_bill_per_rate_and_writes_its_csv()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Seed()
                   Dim f = Open(Of GSTR1B2B)(m)
                   f.DtpFr.Value = New Date(2026, 11, 1)
                   f.DtpTo.Value = New Date(2026, 11, 30)
                   f.BtnGenerate.PerformClick()
                   Dim g = f.RptView
                   ' B1 gives two rows, one per tax rate.
                   Assert.Equal(2, Rows(g))
                   Assert.Equal("32ABCDE1234F1Z5", CStr(g.Rows(0).Cells("GSTIN").Value))
                   Assert.Equal(B1, CStr(g.Rows(0).Cells("billno").Value))
                   ' NET 1430 is sh_amt 1250 plus tax 180; the second row's taxable value is the
                   ' 1000 at 18%.
                   Assert.Equal(1430.0, CDbl(g.Rows(0).Cells("NET").Value))
                   Assert.Equal(1000.0, CDbl(g.Rows(1).Cells("txble").Value))
                   f.BtnCsv.PerformClick()
                   ' The CSV is written next to the program: three lines, B1 in the second.
                   Dim csv = IO.File.ReadAllLines(Application.StartupPath & "\b2b.csv")
                   Assert.Equal(3, csv.Length)
                   Assert.Contains(B1, csv(1))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub B2CS_sums_the_unregistered_sales_and_exports_them_to_a_workbook()
        Dim since As DateTime
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Seed()
                   Dim f = Open(Of GSTR1B2CS)(m)
                   f.DtpFr.Value = New Date(2026, 11, 1)
                   f.DtpTo.Value = New Date(2026, 11, 30)
                   f.BtnGenerate.PerformClick()
                   Dim g = f.RptView
                   Assert.Equal(1, Rows(g))
                   Assert.Equal("32", CStr(g.Rows(0).Cells("place").Value))
                   ' Only GT2 counts here: taxable 210 - 10 = 200.
                   Assert.Equal(200.0, CDbl(g.Rows(0).Cells("txble").Value))
                   ' Excel: the grid is dumped into a new workbook, written when the program goes idle.
                   since = DateTime.Now.AddSeconds(-1)
                   f.CmdExcel.PerformClick()
                   f.Close()
               End Sub)
        ' The first Ui.Run ends before the workbook exists; the pause and a second Ui.Run give the
        ' program idle time to write it.
        Threading.Thread.Sleep(500)
        Ui.Run(Sub()
                   Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "Excel")
                   ' The newest .xlsx in the temp Excel folder written since the click is taken;
                   ' Last fails if none was written.
                   Dim book = New IO.DirectoryInfo(dir).GetFiles("*.xlsx").Where(Function(x) x.LastWriteTime >= since).OrderBy(Function(x) x.LastWriteTime).Last().FullName
                   Using z = IO.Compression.ZipFile.OpenRead(book)
                       ' An .xlsx is a zip of XML parts, so every part is read as text and
                       ' searched for the title and the total.
                       Dim text = String.Join(" ", z.Entries.Select(Function(en) New IO.StreamReader(en.Open()).ReadToEnd()))
                       Assert.Contains("Summary for B2CS(7)", text)
                       Assert.Contains("200", text)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub HSN_sums_per_code_and_refuses_a_period_that_ends_before_it_starts()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Seed()
                   Dim f = Open(Of GSTR1HSNNEW)(m)
                   f.DtpFr.Value = New Date(2026, 11, 1)
                   f.DtpTo.Value = New Date(2026, 11, 30)
                   f.BtnGenerate.PerformClick()
                   Dim g = f.RptView
                   Assert.Equal(2, Rows(g))
                   ' HSN 3401 sums qty 10 + 2 = 12 and CGST 90 + 18 = 108, leaving out GT3's 5 and
                   ' 45.
                   Assert.Equal("3401", CStr(g.Rows(1).Cells("HSN").Value))
                   Assert.Equal(12.0, CDbl(g.Rows(1).Cells("QTY").Value))
                   Assert.Equal(108.0, CDbl(g.Rows(1).Cells("CGST").Value))
                   ' With From after To, Generate must refuse with the message awaited below.
                   f.DtpFr.Value = New Date(2026, 11, 30)
                   f.DtpTo.Value = New Date(2026, 11, 1)
                   f.BtnGenerate.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() = "Date From is after Date To")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_uploaded_e_invoice_keeps_its_reference_number()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Seed()
                   Dim f = Open(Of EINVUpload)(m)
                   f.DtpFr.Value = New Date(2026, 11, 1)
                   f.BtnGenerate.PerformClick()
                   Dim g = f.RptView
                   ' Only B1, the registered customer's bill, is listed.
                   Assert.Equal(1, Rows(g))
                   Assert.Equal(B1, CStr(g.Rows(0).Cells("BILLNO").Value))
                   f.BtnUpload.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() = "1 invoice(s) uploaded")
                   Dim irn = CStr(g.Rows(0).Cells("IRN").Value)
                   ' The IRN shown after upload has 64 characters and must equal ei_irn stored for
                   ' B1.
                   Assert.Equal(64, irn.Length)
                   Dim Srv As New DBService.DBService
                   Srv.Url = m_URL
                   Dim ds = Srv.fvGetAQUERY(m_Constring, "select ei_irn from einvoice where ei_billno = '" & B1 & "'", "", "")
                   Assert.Equal(irn, CStr(ds.Tables(0).Rows(0)("ei_irn")))
                   ' Generating again lists nothing, as the uploaded bill no longer comes up.
                   f.BtnGenerate.PerformClick()
                   Assert.Equal(0, Rows(g))
                   f.Close()
               End Sub)
    End Sub
End Class
