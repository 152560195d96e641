Imports allaNia

''' <summary>Job work (Inventory > Job Work: job billing, outward, production), location issue and return, and
''' delivery entry. Codes start with JW2.</summary>
Public Class JobWorkTests
    ''' <summary>
    ''' Runs each statement through the DBService client and stops the test at the first one that
    ''' reports False, naming that statement.
    ''' </summary>
    Private Shared Sub Exec(ParamArray sqls() As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        For Each s In sqls
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>A product of the tests' own (sold to the sales account SALES), with qty in stock at HO when qty is given.</summary>
    Private Shared Sub Product(code As String, name As String, rate As Double, Optional qty As Double = 0)
        ' The SALES account is made first because the product row points pm_saaccod at it.
        Account("SALES", "SALES ACCOUNT", "SA")
        ' The product is inserted only when its code is new, so a rerun keeps the first name and
        ' rate.
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_saaccod) select '" & code & "', '" & name & "', 1, " & rate & ", 'SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')")
        ' The stock row has no not exists guard, so each call with a nonzero qty adds another HO
        ' row. Its cost (st_nrt) is always 5, whatever the rate. A qty of 0 adds no stock row.
        If qty <> 0 Then Exec("insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp, st_dt) select pm_cod, pm_id, 'HO', " & qty & ", 5, " & rate & ", " & rate & ", now() from promas where pm_cod = '" & code & "'")
    End Sub

    ''' <summary>Job jobno of party C001 at HO (two of JW2JOB at 150), with 3 of JW2MAT issued to it through the job issue.</summary>
    Private Shared Function IssuedJob(jobno As String) As Long
        ' JW2JOB is the billed work at 150. JW2MAT is the material, with 10 in stock at a cost of
        ' 5 and a rate of 20.
        Product("JW2JOB", "FRAME WORK", 150)
        Product("JW2MAT", "FRAME WOOD", 20, 10)
        ' The job row takes ac_id, pm_id and br_id from a cross join narrowed to one account,
        ' product and branch. It asks for 2 at 150, the 300 the bill test expects. The insert has
        ' no guard, so with a repeated job number the lookup below takes whichever matching row
        ' comes first.
        Exec("insert into jobmas (jm_no, jm_dt, jm_accod, jm_acid, jm_lpodt, jm_des, jm_qty, jm_rate, jm_brcod, jm_brid, jm_pmcod, jm_pmid, jm_usr) " &
             "select '" & jobno & "', now(), 'C001', ac_id, now(), 'FRAME WORK', 2, 150, 'HO', br_id, pm_cod, pm_id, 'ADMIN' from acmas, promas, brmas where ac_cod = 'C001' and pm_cod = 'JW2JOB' and br_cod = 'HO'")
        Dim id = CLng(Q("select jm_id from jobmas where jm_no = '" & jobno & "'").Rows(0)(0))
        ' The issue lines go to UpdateJOBISSUE as the XML of a DataTable named Table with string
        ' columns. The one row issues 3 of JW2MAT at 20, a total of 60, with stock id 0.
        Dim t As New DataTable("Table")
        For Each c In {"TRD_PC", "PM_NM", "TRD_QTY", "TRD_BUN", "TRD_SRT", "TRD_TOT", "TRD_PMID", "TRD_STID"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Rows.Add("JW2MAT", "FRAME WOOD", 3, 1, 20, 60, Q("select pm_id from promas where pm_cod = 'JW2MAT'").Rows(0)(0), 0)
        Dim w As New IO.StringWriter
        t.WriteXml(w)
        Dim err = ""
        ' The test expects err to still be empty after the call. Any text in it fails the next
        ' assert.
        Call New ClassBillingFn().UpdateJOBISSUE(New ClassBilling With {.JobNo = jobno, .JobId = id, .Brcod = "HO", .Crcode = "C001", .BillDate = m_Date, .Orddet = w.ToString()}, err)
        Assert.Equal("", err)
        Return id
    End Function

    <Fact>
    Public Sub A_job_bill_bills_the_ticked_issued_job_and_prints_it()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim id = IssuedJob("JW2-B1")
                   ' The delivered quantity before billing, kept to check that the bill takes the
                   ' 3 issued units off it.
                   Dim dcqty = CDbl(Q("select sum(st_dcqty) from stomas where st_cod = 'JW2MAT'").Rows(0)(0))
                   m.JobBillingToolStripMenuItem.PerformClick()
                   Dim b = m.MdiChildren.OfType(Of JOBBILL)().Last()
                   b.TxtRc.Text = "R01"
                   ' Typing C001 into the customer field; TypeIn is expected to return False.
                   Assert.False(TypeIn(b.TxtCrCode, "C001"))
                   ' CmdCust lists pending jobs in DgvPend. The row is found by its JobNo, so
                   ' other pending jobs don't matter.
                   b.CmdCust.PerformClick()
                   Dim row = b.DgvPend.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("JobNo").Value) = "JW2-B1")
                   ' A click on the row ticks it.
                   ClickCell(b.DgvPend, row.Index, b.DgvPend.Columns("JobNo").Index)
                   ' Leaving the pending panel fills the bill from the ticked job: 2 × 150 = 300.
                   b.BtnPexit.PerformClick()
                   Assert.Equal(300.0, Val(b.LblNet.Text))
                   b.ChkPrint.Checked = False
                   ' CloseModalForms closes any modal dialog the print opens, so the click
                   ' returns. It is set back in the Finally.
                   Ui.CloseModalForms = True
                   Try
                       b.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   ' The job is marked B and holds the number of the bill made for it.
                   Dim job = Q("select jm_flg, jm_billno from jobmas where jm_id = " & id).Rows(0)
                   Assert.Equal("B", CStr(job("jm_flg")))
                   Dim bill = CStr(job("jm_billno"))
                   ' The sale head is looked up by that number at HO with sh_jobid 1.
                   Dim h = Q("select sh_amt, sh_dt from salhead where sh_no = '" & bill & "' and sh_brcod = 'HO' and sh_jobid = 1").Rows(0)
                   Assert.Equal(300.0, CDbl(h("sh_amt")))
                   ' The bill is made on the working date.
                   Assert.Equal(m_Date.Date, CDate(h("sh_dt")).Date)
                   ' The issued wood goes with the bill (a line of no value) and leaves the delivered stock.
                   Assert.Equal(3.0, CDbl(Q("select sd_qty from saldet where sd_no = '" & bill & "' and sd_tc = '55' and sd_pc = 'JW2MAT'").Rows(0)(0)))
                   ' st_dcqty summed over all JW2MAT rows drops by exactly the 3 issued.
                   Assert.Equal(dcqty - 3, CDbl(Q("select sum(st_dcqty) from stomas where st_cod = 'JW2MAT'").Rows(0)(0)))
                   ' Its print shows the bill with the job.
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Dim v = Ui.Open(Of Rpt_Viewer)()
                   ' A fresh temp file name per run (a Guid in N format), so an old export can't
                   ' satisfy the wait below.
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "jobbill-" & Guid.NewGuid().ToString("N") & ".pdf")
                   ' Ui.SaveAs gives the path that the Export save dialog returns.
                   Ui.SaveAs = file
                   ' Export is found by its item text on the first ToolStrip of the viewer's CrptV
                   ' control.
                   v.CrptV.Controls.OfType(Of ToolStrip)().First().Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
                   Ui.Until(Function() IO.File.Exists(file))
                   ' The PDF is read as ASCII text and must contain the job number.
                   Assert.Contains("JW2-B1", IO.File.ReadAllText(file, Text.Encoding.ASCII))
                   v.Close()
                   b.Close()
               End Sub)
    End Sub

    ''' <summary>Qty of product taken in from party C001 by a job inward (saved and updated through the program's ClassGRctFn); the id of its job stock row.</summary>
    Private Shared Function JobInward(product As String, qty As Double) As Long
        Dim t As New DataTable("Table")
        For Each c In {"JD_SNO", "JD_PMCOD", "JD_QTY", "JD_RATE", "JD_TOT", "JD_PMID", "JD_PURITY"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Rows.Add(1, product, qty, 0, 0, Q("select pm_id from promas where pm_cod = '" & product & "'").Rows(0)(0), 0)
        Dim w As New IO.StringWriter
        t.WriteXml(w)
        Dim Fn As New ClassGRctFn
        ' The voucher number comes from GetJobInwardVouno for HO. The same ClassGRct object is
        ' then passed to InsertJobinward and UpdateJOBINWARD, in that order.
        Dim g As New ClassGRct With {.Trhbc = "HO", .Trhvn = Fn.GetJobInwardVouno("HO"), .Trhsucod = "C001", .Trhbilldt = m_Date, .Trhbillno = "JW2DC", .Tdet = w.ToString()}
        Fn.InsertJobinward(g)
        Fn.UpdateJOBINWARD(g)
        ' Returns the highest st_id among the product's JI rows in jobstomas. The tests then look
        ' for that id in the screens' stock grids.
        Return CLng(Q("select max(st_id) from jobstomas where st_typ = 'JI' and st_cod = '" & product & "'").Rows(0)(0))
    End Function

    <Fact>
    Public Sub Job_inward_shows_the_product_typed_into_its_grid_and_totals_the_line()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("JW2SILV", "PARTY SILVER", 0)
                   ' pm_inv 3 and a pm_prt of 25 are set on a product whose rate is 0. Typing 4
                   ' units then gives a total of 100.00 on the inward screen.
                   Exec("update promas set pm_inv = 3, pm_prt = 25 where pm_cod = 'JW2SILV'")
                   m.JobInwardToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of JOBINWARD)().Last()
                   f.txtSupCode.Text = "C001"
                   f.txtBillNo.Text = "JW2-IN"
                   Steps.Cell(f.KtFlex1, 1, 1, "JW2SILV")
                   Assert.Equal("PARTY SILVER", f.KtFlex1.get_TextMatrix(1, 2))
                   Steps.Cell(f.KtFlex1, 1, 3, "4")
                   Assert.Equal("100.00", f.LblTot.Text.Trim())
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Job_issue_shows_the_product_typed_into_its_grid_and_totals_the_line()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' 10 in stock at a cost of 5, against a rate of 20.
                   Product("JW2NAIL", "IRON NAIL", 20, 10)
                   m.JobIssueToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of JOBISSUE)().Last()
                   f.TxtCrCode.Text = "C001"
                   Steps.Cell(f.KtFlex1, 1, 1, "JW2NAIL")
                   Assert.StartsWith("IRON NAIL", f.KtFlex1.get_TextMatrix(1, 2))
                   ' 3 × the stock cost of 5 = 15, not 3 × the rate of 20 = 60.
                   Steps.Cell(f.KtFlex1, 1, 3, "3")
                   ' The job is charged the material at its stock's cost (5).
                   Assert.Equal(15.0, Val(f.LblNet.Text))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Rental_issue_and_return_show_the_product_typed_into_their_grids_and_total_the_line()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' Makes location JW2VAN and JW2CHAIR with 6 in stock at rate 10; the product's
                   ' name is SOAP JW2CHAIR.
                   Van("JW2CHAIR", 6)
                   m.RentalIssueToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of RentIssue)().Last()
                   Steps.Cell(f.KtFlex1, 1, 1, "JW2CHAIR")
                   Assert.Equal("SOAP JW2CHAIR", f.KtFlex1.get_TextMatrix(1, 2))
                   ' Quantity 2 in column 3 and rate 500 in column 5 give 1000.
                   Steps.Cell(f.KtFlex1, 1, 3, "2")
                   Steps.Cell(f.KtFlex1, 1, 5, "500")
                   Assert.Equal(1000.0, Val(f.Lbltot.Text))
                   ' F8 on the line lists its stock and keeps its pack text in the grid's SPACK column.
                   f.KtFlex1.Row = 1
                   ' The F8 key goes to the first DataGridView inside KtFlex1, with row 1 current.
                   Key(f.KtFlex1.Controls.OfType(Of DataGridView)().First(), Keys.F8)
                   Assert.True(f.DgStock.Rows.Count > 0)
                   ' Column 16 begins with the 6 units in stock, followed by a space.
                   Assert.StartsWith("6 ", f.KtFlex1.get_TextMatrix(1, 16).Trim())
                   CloseAll()
                   m.RentalReturnToolStripMenuItem.PerformClick()
                   Dim r = m.MdiChildren.OfType(Of RentReturn)().Last()
                   Steps.Cell(r.KtFlex1, 1, 1, "JW2CHAIR")
                   Assert.Equal("SOAP JW2CHAIR", r.KtFlex1.get_TextMatrix(1, 2))
                   Steps.Cell(r.KtFlex1, 1, 3, "2")
                   ' 2 × 300 = 600 on the return.
                   Steps.Cell(r.KtFlex1, 1, 5, "300")
                   Assert.Equal(600.0, Val(r.Lbltot.Text))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Job_bill_shows_the_product_typed_into_its_grid_and_totals_the_line()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("JW2PAINT", "WALL PAINT", 30, 10)
                   m.JobBillingToolStripMenuItem.PerformClick()
                   Dim b = m.MdiChildren.OfType(Of JOBBILL)().Last()
                   b.TxtRc.Text = "R01"
                   b.TxtCrCode.Text = "C001"
                   Steps.Cell(b.KtFlex1, 1, 1, "JW2PAINT")
                   Assert.StartsWith("WALL PAINT", b.KtFlex1.get_TextMatrix(1, 2))
                   Steps.Cell(b.KtFlex1, 1, 3, "2")
                   ' 2 × the rate of 30 = 60 net.
                   Assert.Equal(60.0, Val(b.LblNet.Text))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Job_outward_gives_back_the_job_stock_picked_in_its_stock_grid()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("JW2GOLD", "PARTY GOLD", 0)
                   ' 10 of JW2GOLD taken in from C001; stid is the id of that job stock row.
                   Dim stid = JobInward("JW2GOLD", 10)
                   m.JobOutwardToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of JOBOUTWARD)().Last()
                   Assert.False(TypeIn(f.txtSupCode, "C001"))
                   ' Focus goes to the grid, and DoEvents lets the focus events run before the
                   ' cells are typed.
                   f.KtFlex1.Focus()
                   Application.DoEvents()
                   Steps.Cell(f.KtFlex1, 1, 1, "JW2GOLD")
                   Assert.Equal("PARTY GOLD", f.KtFlex1.get_TextMatrix(1, 2))
                   Steps.Cell(f.KtFlex1, 1, 3, "4")
                   ' The inward's stock row is found by st_id, since other rows of the product may
                   ' be listed.
                   Dim row = f.DgStock.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(Val(r.Cells("st_id").Value)) = stid)
                   Assert.Equal(10.0, Val(row.Cells("ST_QTY").Value))
                   ' The stock grid has the focus: Down reaches the inward's row, Enter picks it.
                   For i = f.DgStock.CurrentCell.RowIndex + 1 To row.Index
                       Key(f.DgStock, Keys.Down)
                   Next
                   Key(f.DgStock, Keys.Enter)
                   ' Column 8 of the line holds the id of the picked stock row.
                   Assert.Equal(stid, CLng(Val(f.KtFlex1.get_TextMatrix(1, 8))))
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The outward's JO rows for JW2GOLD sum to -4, the 4 given back.
                   Assert.Equal(-4.0, CDbl(Q("select sum(st_qty) from jobstomas where st_typ = 'JO' and st_cod = 'JW2GOLD'").Rows(0)(0)))
                   ' The next outward's stock grid shows what is left of that inward.
                   Assert.False(TypeIn(f.txtSupCode, "C001"))
                   Steps.Cell(f.KtFlex1, 1, 1, "JW2GOLD")
                   Steps.Cell(f.KtFlex1, 1, 3, "1")
                   ' 10 taken in less 4 given out leaves 6 on that row.
                   Assert.Equal(6.0, Val(f.DgStock.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(Val(r.Cells("st_id").Value)) = stid).Cells("ST_QTY").Value))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Production_makes_the_lines_out_of_the_from_product_picked_in_its_stock_grid()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("JW2BAR", "PARTY BAR", 0)
                   Product("JW2RING", "RING", 0)
                   ' pm_inv 3 is set on both the from product and the made product.
                   Exec("update promas set pm_inv = 3 where pm_cod in ('JW2BAR', 'JW2RING')")
                   ' 20 of the bar taken in from C001; stid is its job stock row.
                   Dim stid = JobInward("JW2BAR", 20)
                   m.ProductionToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of JOBCONVERSION)().Last()
                   Assert.False(TypeIn(f.txtSupCode, "C001"))
                   ' JW2BAR is the from product whose job stock the lines are made from.
                   Assert.False(TypeIn(f.TxtFromCode, "JW2BAR"))
                   f.KtFlex1.Focus()
                   Application.DoEvents()
                   Steps.Cell(f.KtFlex1, 1, 1, "JW2RING")
                   Assert.Equal("RING", f.KtFlex1.get_TextMatrix(1, 2))
                   ' Column 8 of the ring line is set to 1 before the quantity is typed.
                   Steps.Cell(f.KtFlex1, 1, 8, "1")
                   ' The quantity opens the stock grid on the party's bar.
                   Steps.Cell(f.KtFlex1, 1, 3, "5")
                   ' LblQty shows the 5 typed.
                   Assert.Equal(5.0, Val(f.LblQty.Text))
                   Dim row = f.DgStock.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(Val(r.Cells("ST_ID").Value)) = stid)
                   ' The stock grid has the focus: Down reaches the inward's row, Enter picks it.
                   For i = f.DgStock.CurrentCell.RowIndex + 1 To row.Index
                       Key(f.DgStock, Keys.Down)
                   Next
                   Key(f.DgStock, Keys.Enter)
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The bar's JP rows take 5 away, and the ring's JP rows for C001 sum to 6.
                   Assert.Equal(-5.0, CDbl(Q("select sum(st_qty) from jobstomas where st_typ = 'JP' and st_cod = 'JW2BAR'").Rows(0)(0)))
                   Assert.Equal(6.0, CDbl(Q("select sum(st_qty) from jobstomas where st_typ = 'JP' and st_cod = 'JW2RING' and st_sucod = 'C001'").Rows(0)(0)))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Production_without_a_from_code_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.ProductionToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of JOBCONVERSION)().Last()
                   ' The voucher number shown is read before saving, so the check below can look
                   ' for that head at HO.
                   Dim vn = f.txtVouNo.Text
                   f.txtSupCode.Text = "C001"
                   ' The supplier is filled but the from code is left empty.
                   f.TxtFromCode.Text = ""
                   f.Btnsave.PerformClick()
                   Assert.Equal("From code not entered", Ui.LastMessage())
                   ' No production head is written for that voucher.
                   Assert.Equal(0, Q("select * from jobproductionhead where jph_vn = " & Val(vn) & " and jph_brcod = 'HO'").Rows.Count)
                   CloseAll()
               End Sub)
    End Sub

    ''' <summary>Location JW2VAN and product code with qty in stock at HO.</summary>
    Private Shared Sub Van(code As String, qty As Double)
        ' The location is added only once. Product then adds qty in stock at rate 10, with the
        ' name SOAP followed by the code.
        Exec("insert into location (l_no, l_des) select 'JW2VAN', 'TOWN VAN' where not exists (select 1 from location where l_no = 'JW2VAN')")
        Product(code, "SOAP " & code, 10, qty)
    End Sub

    Private Shared Function BranchStock(product As String) As Double
        ' Counts only HO stock not held at a location, where st_locid is null or 0. Coalesce gives
        ' 0 when the product has no rows.
        Return CDbl(Q("select coalesce(sum(st_qty), 0) from stomas where st_cod = '" & product & "' and st_brcod = 'HO' and coalesce(st_locid, 0) = 0").Rows(0)(0))
    End Function

    <Fact>
    Public Sub Location_issue_moves_the_stock_to_the_location()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Van("JW2SOAP", 30)
                   m.LocationIssueToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of Locissue)().Last()
                   ' LblCrcode then shows the location's name, TOWN VAN.
                   Assert.False(TypeIn(f.TxtCrCode, "JW2VAN"))
                   Assert.Equal("TOWN VAN", f.LblCrcode.Text)
                   Assert.False(TypeIn(f.TxtRc, "R01"))
                   ' Cells are typed by column name into row 0 of DgvItems.
                   TypeCell(f.DgvItems, 0, "Code", "JW2SOAP")
                   TypeCell(f.DgvItems, 0, "Qty", "12")
                   Assert.Equal("SOAP JW2SOAP", CStr(f.DgvItems.Rows(0).Cells("Product").Value))
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal("Updated", Ui.LastMessage())
                   ' 30 at HO less 12 issued leaves 18 at the branch, and the location's rows sum
                   ' to 12.
                   Assert.Equal(18.0, BranchStock("JW2SOAP"))
                   Assert.Equal(12.0, CDbl(Q("select sum(st_qty) from stomas s join location on st_locid = l_id where st_cod = 'JW2SOAP' and l_no = 'JW2VAN'").Rows(0)(0)))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Location_issue_without_a_location_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.LocationIssueToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of Locissue)().Last()
                   ' The voucher number is kept to check that no head is saved for it.
                   Dim vn = Val(f.TxtVno.Text)
                   ' Only the Rc is filled; the location stays empty.
                   f.TxtRc.Text = "R01"
                   f.BtnSave.PerformClick()
                   Assert.Equal("Location not entered", Ui.LastMessage())
                   Assert.Equal(0, Q("select * from locissuehead where lh_vn = " & vn & " and lh_brcod = 'HO'").Rows.Count)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Location_return_shows_what_the_location_holds_and_takes_it_back()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Van("JW2TEA", 20)
                   ' A location issue of 5 JW2TEA is made through ClassLocissueFn: the line goes
                   ' in as the XML of a Table DataTable, then AddLocissue with voucher 0, then
                   ' UpdateLocissue, which must return Updated.
                   Dim t As New DataTable("Table")
                   For Each c In {"LD_SNO", "LD_PMCOD", "LD_PMID", "LD_QTY"}
                       t.Columns.Add(c, GetType(String))
                   Next
                   t.Rows.Add(1, "JW2TEA", Q("select pm_id from promas where pm_cod = 'JW2TEA'").Rows(0)(0), 5)
                   Dim w As New IO.StringWriter
                   t.WriteXml(w)
                   Dim Fn As New ClassLocissueFn
                   Dim issue As New ClassLocIssue With {.Vno = 0, .Bdt = m_Date, .Rc = "R01", .Locno = "JW2VAN", .Brcod = "HO", .Orddet = w.ToString()}
                   Fn.AddLocissue(issue, 0)
                   Assert.Equal("Updated", Fn.UpdateLocissue(issue))
                   ' 20 less the 5 issued leaves 15 at the branch.
                   Assert.Equal(15.0, BranchStock("JW2TEA"))
                   ' The menu item named LocationIssueToolStripMenuItem1 opens the LocReturn
                   ' screen.
                   m.LocationIssueToolStripMenuItem1.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of LocReturn)().Last()
                   Assert.False(TypeIn(f.TxtCrCode, "JW2VAN"))
                   Dim row = f.DgvRpt.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Code").Value) = "JW2TEA")
                   ' The van's row shows 5 received and 5 still held, and the issue's Rc R01 is
                   ' filled in.
                   Assert.Equal(5.0, Val(row.Cells("Rct_Qty").Value))
                   Assert.Equal(5.0, Val(row.Cells("Stock_Qty").Value))
                   Assert.Equal("R01", f.TxtRc.Text)
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The return reports over and the 5 come back, so the branch holds 20 again.
                   Assert.Equal("over", Ui.LastMessage())
                   Assert.Equal(20.0, BranchStock("JW2TEA"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_rental_issue_copy_prints_the_rental_with_its_lines()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Van("JW2TENT", 4)
                   Dim t As New DataTable("Table")
                   For Each c In {"CRD_SNO", "CRD_PMCOD", "CRD_PMID", "CRD_QTY", "CRD_BUN", "CRD_RATE", "CRD_TOT"}
                       t.Columns.Add(c, GetType(String))
                   Next
                   ' One line of 2 at 500, a total of 1000. It goes with the header to AddRental
                   ' with branch HO, number JW2R1 and the location id of JW2VAN.
                   t.Rows.Add(1, "JW2TENT", Q("select pm_id from promas where pm_cod = 'JW2TENT'").Rows(0)(0), 2, 1, 500, 1000)
                   Dim w As New IO.StringWriter
                   t.WriteXml(w)
                   Dim loc = CDbl(Q("select l_id from location where l_no = 'JW2VAN'").Rows(0)(0))
                   Call New ClassRentalFn().AddRental(New ClassRental With {.CRH_NAME = "JW2 GUEST", .CRH_MOB = "5550001", .CRH_DT = m_Date, .CRH_TOT = 1000}, w.ToString(),
                                                      "HO", 0, "JW2R1", 0, loc, 0, New DBService.DBService())
                   m.RentalIssueToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of RentIssue)().Last()
                   ' BtnCopy opens the copy prompt, and the rental number typed into TxtCno is
                   ' printed with BtnCopyOk.
                   f.BtnCopy.PerformClick()
                   f.TxtCno.Text = "JW2R1"
                   f.BtnCopyOk.PerformClick()
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Dim v = Ui.Open(Of Rpt_Viewer)()
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "rent-" & Guid.NewGuid().ToString("N") & ".pdf")
                   ' The viewer's Export writes to the path set in Ui.SaveAs. The PDF, read as
                   ' ASCII, must hold the guest's name and the line's product name.
                   Ui.SaveAs = file
                   v.CrptV.Controls.OfType(Of ToolStrip)().First().Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
                   Ui.Until(Function() IO.File.Exists(file))
                   Dim printed = IO.File.ReadAllText(file, Text.Encoding.ASCII)
                   Assert.Contains("JW2 GUEST", printed)
                   Assert.Contains("SOAP JW2TENT", printed)
                   v.Close()
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_rental_is_returned_with_its_charge()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Van("JW2TENT3", 4)
                   Dim t As New DataTable("Table")
                   For Each c In {"CRD_SNO", "CRD_PMCOD", "CRD_PMID", "CRD_QTY", "CRD_BUN", "CRD_RATE", "CRD_TOT"}
                       t.Columns.Add(c, GetType(String))
                   Next
                   ' One line of 2 at 50 = 100.
                   t.Rows.Add(1, "JW2TENT3", Q("select pm_id from promas where pm_cod = 'JW2TENT3'").Rows(0)(0), 2, 1, 50, 100)
                   Dim w As New IO.StringWriter
                   t.WriteXml(w)
                   Dim loc = CDbl(Q("select l_id from location where l_no = 'JW2VAN'").Rows(0)(0))
                   ' The rental is dated a day back, with CRH_TYP 1 and CRH_DURATION 1, and a
                   ' total of 100.
                   Call New ClassRentalFn().AddRental(New ClassRental With {.CRH_NAME = "JW2 RETURNER", .CRH_MOB = "5550003", .CRH_DT = Now.AddDays(-1), .CRH_TYP = 1, .CRH_DURATION = 1, .CRH_TOT = 100}, w.ToString(),
                                                      "HO", 0, "JW2R3", 0, loc, 0, New DBService.DBService())
                   m.RentalReturnToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of RentReturn)().Last()
                   ' The rental is taken from the pending list.
                   f.BtnPending.PerformClick()
                   Assert.True(f.PnlPending.Visible)
                   Assert.Contains(f.DgvPending.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("RH_NO").Value) = "JW2R3")
                   ' The pending panel is closed and the rental number is typed into txtorderno.
                   f.BtnPclose.PerformClick()
                   f.txtorderno.Focus()
                   f.txtorderno.Text = "JW2R3"
                   ' Focus moves on to TxtAccod after the number is typed; the rental's name and
                   ' its net of 100 are then checked.
                   f.TxtAccod.Focus()
                   Assert.Equal("JW2 RETURNER", f.TxtName.Text)
                   Assert.Equal(100.0, Val(f.LblNet.Text))
                   ' CASH is given as the paying account before printing.
                   f.TxtAccod.Text = "CASH"
                   f.BtnPrint.Focus()
                   f.BtnPrint.PerformClick()
                   ' After printing, rh_flg of the rental head is 1.
                   Assert.Equal("1", Trim(CStr(Q("select rh_flg from rentsalhead where rh_no = 'JW2R3'").Rows(0)(0))))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_rentals_document_list_is_kept()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   m.RentalIssueToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of RentIssue)().Last()
                   ' Documents are kept against the number in txtorderno, here JW2R2.
                   f.txtorderno.Text = "JW2R2"
                   f.btndocument.PerformClick()
                   ' One description is typed into row 0 of the document grid and then saved.
                   GridTyping.Type(f.Dgv, 0, "DT_DES", "ID PROOF")
                   f.CmdDSave.PerformClick()
                   Assert.Equal("Document Details Saved", Ui.LastMessage())
                   ' Reopening the document panel lists the saved ID PROOF.
                   f.btndocument.PerformClick()
                   Assert.Contains(f.Dgv.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("DT_DES").Value) = "ID PROOF")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Delivery_entry_records_who_delivered_a_pending_bill()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' Bill JW2D1 is deleted and inserted again, so each run starts with an
                   ' undelivered bill: tc 50, customer C001, amount 75, dated the working date.
                   ' Delivery man JW2DM is added only once.
                   Exec("delete from salhead where sh_no = 'JW2D1'", "insert into delmas (dm_cod, dm_nm) select 'JW2DM', 'VINOD' where not exists (select 1 from delmas where dm_cod = 'JW2DM')",
                        "insert into salhead (sh_no, sh_brcod, sh_brid, sh_dt, sh_tc, sh_typ, sh_cucod, sh_name, sh_amt) select 'JW2D1', 'HO', br_id, '" & Format(m_Date, "yyyy-MM-dd") & "', '50', 1, 'C001', 'JW2 PARTY', 75 from brmas where br_cod = 'HO'")
                   m.DeliveryEntryToolStripMenuItem.PerformClick()
                   Dim f = m.MdiChildren.OfType(Of DispatchUpdater)().Last()
                   ' Both dates are set to m_Date so the range covers the bill, and RdPeding
                   ' selects pending bills.
                   f.DtpDtf.Value = m_Date
                   f.DtpTo.Value = m_Date
                   f.RdPeding.Checked = True
                   f.BtnGenerate.PerformClick()
                   Dim row = f.Dgvdis.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("BillNo").Value) = "JW2D1")
                   Assert.Equal("JW2 PARTY", CStr(row.Cells("Party").Value))
                   ' Clicking the bill's row selects it for the update.
                   ClickCell(f.Dgvdis, row.Index, row.Cells("BillNo").ColumnIndex)
                   ' The delivery men are suggested as name|code.
                   Assert.Contains("VINOD|JW2DM", f.TxtDespby.AutoCompleteCustomSource.Cast(Of String)())
                   ' The suggestion is typed in full as name|code; TypeIn is expected to return
                   ' False.
                   Assert.False(TypeIn(f.TxtDespby, "VINOD|JW2DM"))
                   f.BtnUPdate.PerformClick()
                   ' The grid row shows the name part. salhead keeps the code part in sh_dmcod,
                   ' with a dispatch date set.
                   Assert.Equal("VINOD", CStr(row.Cells("DispatchedBy").Value))
                   Dim h = Q("select sh_dmcod, sh_dispdt from salhead where sh_no = 'JW2D1'").Rows(0)
                   Assert.Equal("JW2DM", CStr(h("sh_dmcod")))
                   Assert.False(IsDBNull(h("sh_dispdt")))
                   ' Delivered, it is no longer pending.
                   f.BtnGenerate.PerformClick()
                   Assert.DoesNotContain(f.Dgvdis.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("BillNo").Value) = "JW2D1")
                   f.Close()
               End Sub)
    End Sub
End Class
