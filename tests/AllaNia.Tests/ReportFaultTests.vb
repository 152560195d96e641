Imports allaNia

''' <summary>Faults of the GP reports, Job Entry, the Job Register and Job Import Stock Out. Codes start
''' with T69 so no other test meets them.</summary>
Public Class ReportFaultTests
    ''' <summary>The texts of a DataGridView's rows (the new-item row left out), one string per row.</summary>
    Private Shared Function GridRows(g As DataGridView) As List(Of String)
        ' Each cell is turned to text (a null becomes empty), trimmed and joined by |, so a whole
        ' row compares as one string.
        Return g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value).Trim()))).ToList()
    End Function

    ''' <summary>Job jobno of party C001 at HO, dated today, with no salesman; 3 of T69MAT issued to it through the job issue.</summary>
    Private Shared Function Job(jobno As String) As Long
        ' The products are added only if absent, while the stock row and the job row are added on
        ' each call; callers call this only while the job number is absent from jobmas. The job
        ' insert joins acmas, promas and brmas narrowed to C001, T69JOB and HO, giving one job row
        ' when each code exists once.
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt) select 'T69JOB', 'T69 FRAME WORK', 1, 150 where not exists (select 1 from promas where pm_cod = 'T69JOB')",
             "insert into promas (pm_cod, pm_nm, pm_un, pm_srt) select 'T69MAT', 'T69 FRAME WOOD', 1, 20 where not exists (select 1 from promas where pm_cod = 'T69MAT')",
             "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp, st_dt) select pm_cod, pm_id, 'HO', 10, 5, 20, 20, now() from promas where pm_cod = 'T69MAT'",
             "insert into jobmas (jm_no, jm_dt, jm_accod, jm_acid, jm_lpodt, jm_des, jm_qty, jm_rate, jm_brcod, jm_brid, jm_pmcod, jm_pmid, jm_usr) " &
             "select '" & jobno & "', now(), 'C001', ac_id, now(), 'T69 FRAME JOB', 2, 150, 'HO', br_id, pm_cod, pm_id, 'ADMIN' from acmas, promas, brmas where ac_cod = 'C001' and pm_cod = 'T69JOB' and br_cod = 'HO'")
        ' The new job's id is looked up by its number, used for the issue and returned to the
        ' caller.
        Dim id = CLng(Scalar("select jm_id from jobmas where jm_no = '" & jobno & "'"))
        ' The issue lines go to UpdateJOBISSUE as the XML of a DataTable named Table, with every
        ' column typed as a string.
        Dim t As New DataTable("Table")
        For Each c In {"TRD_PC", "PM_NM", "TRD_QTY", "TRD_BUN", "TRD_SRT", "TRD_TOT", "TRD_PMID", "TRD_STID"}
            t.Columns.Add(c, GetType(String))
        Next
        ' 3 of T69MAT at 20 make a total of 60. Its product id is looked up, and the stock id is
        ' 0.
        t.Rows.Add("T69MAT", "T69 FRAME WOOD", 3, 1, 20, 60, Scalar("select pm_id from promas where pm_cod = 'T69MAT'"), 0)
        Dim w As New IO.StringWriter
        t.WriteXml(w)
        Dim err = ""
        ' err is passed in empty and must still be empty after the issue is posted.
        Call New ClassBillingFn().UpdateJOBISSUE(New ClassBilling With {.JobNo = jobno, .JobId = id, .Brcod = "HO", .Crcode = "C001", .BillDate = m_Date, .Orddet = w.ToString()}, err)
        Assert.Equal("", err)
        Return id
    End Function

    ''' <summary>
    ''' The test expects 7 Oct 2026 to have no sales, so the report must hold just one row, whose
    ''' first cell is Total.
    ''' </summary>
    <Fact>
    Public Sub Date_wise_GP_of_a_day_without_sales_shows_only_the_total()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = OpenFrom(Of GpDate)(m.DateWiseGPToolStripMenuItem)
                   f.DtpFr.Value = New Date(2026, 10, 7)
                   f.DtpTo.Value = New Date(2026, 10, 7)
                   f.BtnGenerate.PerformClick()
                   Dim r = GridRows(f.DgvRpt)
                   Assert.Single(r)
                   Assert.StartsWith("Total|", r(0))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Bill_wise_GP_gives_the_rates_of_a_line_sold_without_a_pack_size()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' Scalar gives the count as text. The bill is inserted only once, so reruns do
                   ' not double the line.
                   If Scalar("select count(*) from salhead where sh_no = 'T69GB'") = "0" Then
                       ' T69GB holds one line: 4 of T69PEN for 200, stored with sd_bun 0 and a
                       ' line cost of 37.5.
                       Exec("insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_rc, sh_typ, sh_amt, sh_disamt, sh_tax, sh_cess, sh_coi) values ('T69GB', '2026-10-08', 'HO', 'C001', 'T69 CUSTOMER', 'R01', 0, 200, 0, 0, 0, 0)",
                            "insert into saldet (sd_shid, sd_dt, sd_slno, sd_pn, sd_uom, sd_qty, sd_frq, sd_un, sd_bun, sd_amt, sd_disamt, sd_lcost) select sh_id, sh_dt, 1, 'T69PEN', 'NOS', 4, 0, 1, 0, 200, 0, 37.5 from salhead where sh_no = 'T69GB'")
                   End If
                   Dim f = OpenFrom(Of GpBil)(m.BillWiseGPToolStripMenuItem)
                   f.DtpFr.Value = New Date(2026, 10, 8)
                   f.DtpTo.Value = New Date(2026, 10, 8)
                   f.BtnGenerate.PerformClick()
                   ' Single fails if the day shows T69PEN on no line or on more than one.
                   Dim line = f.DgvRpt.Rows.Cast(Of DataGridViewRow)().Single(Function(x) Convert.ToString(x.Cells("Particulars").Value).Trim() = "T69PEN")
                   ' 4 sold for 200 that cost 150: 50 each, costing 37.50 each.
                   Assert.Equal(50.0, Val(Convert.ToString(line.Cells("SeRate").Value)))
                   Assert.Equal(37.5, Val(Convert.ToString(line.Cells("ByRate").Value)))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_job_without_a_salesman_loads_into_job_entry()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   If Scalar("select count(*) from jobmas where jm_no = 'T69-J1'") = "0" Then Job("T69-J1")
                   ' The error count is taken before the screen opens, so any error raised while
                   ' the job loads shows up as a rise.
                   Dim errors = Ui.Errors.Count
                   Dim f = OpenFrom(Of JobMas)(m.JobEntryToolStripMenuItem)
                   TypeIn(f.TxtJobNo, "T69-J1")
                   Assert.Equal(errors, Ui.Errors.Count)
                   ' The party label must show C001's name from acmas, trimmed, which proves the
                   ' job's party was looked up even though the job has no salesman.
                   Assert.Equal(Scalar("select ac_nm from acmas where ac_cod = 'C001'"), Trim(f.LblParty.Text))
                   Assert.Equal("T69 FRAME JOB", f.TxtDes.Text)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Job_register_shown_again_from_a_job_s_lines_keeps_that_job_s_lines()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   If Scalar("select count(*) from jobmas where jm_no = 'T69-J2'") = "0" Then Job("T69-J2")
                   Dim f = OpenFrom(Of JobRegister)(m.JobRegisterToolStripMenuItem)
                   ' Job dates its rows with now(), so the register is shown for today.
                   f.DtpFr.Value = Date.Today
                   f.DtPto.Value = Date.Today
                   f.BtnOk.PerformClick()
                   ' The register row of T69-J2 is found by its JobNo; First fails if the job is
                   ' not listed.
                   Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).First(Function(i) Trim(CStr(f.GridView1.GetRowCellValue(i, "JobNo"))) = "T69-J2")
                   f.GridView1.FocusedRowHandle = h
                   ' Enter goes to the first DataGridView inside the grid control, with the T69-J2
                   ' row focused.
                   Dim v = f.GridControl1.Controls.OfType(Of DataGridView)().First()
                   v.Focus()
                   Key(v, Keys.Enter)
                   ' lines is a function, so it reads the grid's current table each time it is
                   ' called: first after Enter and again after OK.
                   Dim lines = Function() CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r("Code"))) & "|" & CDbl(r("Qty"))).ToList()
                   Assert.Equal({"T69MAT|3"}, lines())
                   f.BtnOk.PerformClick()
                   ' Shown again, the register must still hold the 3 of T69MAT that Job issued.
                   Assert.Equal({"T69MAT|3"}, lines())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Job_import_stock_out_converts_the_lines_left_ticked_when_other_cells_are_clicked()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Account("T69J1", "T69 JOB PARTY", "SD")
                       ' Earlier rows of voucher 92069 are deleted first, so it holds exactly two
                       ' lines for T69J1: 7 and 3 of T69JP.
                       Exec("insert into promas (pm_cod, pm_nm, pm_hnm) select 'T69JP', 'T69 JOB ITEM', 'T69 JOB ITEM' where not exists (select 1 from promas where pm_cod = 'T69JP')",
                            "delete from jobimportdetail where ad_vn = 92069",
                            "insert into jobimportdetail (ad_vn, ad_dt, ad_slno, ad_accod, ad_pmcod, ad_qty, ad_usr) values " &
                            "(92069, '2024-04-05', 1, 'T69J1', 'T69JP', 7, 'ADMIN'), (92069, '2024-04-05', 2, 'T69J1', 'T69JP', 3, 'ADMIN')")
                       Dim f = OpenFrom(Of JobImportOutward)(m.JobImportStockOutToolStripMenuItem)
                       ' A line's grid index is found by party and serial number, since the grid's
                       ' order need not follow ad_slno.
                       Dim row = Function(sl As Integer) f.DgvItem.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToString(r.Cells("AD_ACCOD").Value) = "T69J1" AndAlso CInt(r.Cells("AD_SLNO").Value) = sl).Index
                       ' The first line's party is looked at; the second line's tick is taken off.
                       ClickCell(f.DgvItem, row(1), f.DgvItem.Columns("AC_NM").Index)
                       ClickCell(f.DgvItem, row(2), f.DgvItem.Columns("Sel").Index)
                       ' Yes answers the conversion question.
                       Ui.AnswerYes = True
                       f.BtnConvert.PerformClick()
                       ' ad_flg is 1 on the line left ticked and 0 on the unticked one, showing
                       ' that only ticked lines were converted.
                       Assert.Equal("1", Scalar("select ad_flg from jobimportdetail where ad_vn = 92069 and ad_slno = 1"))
                       Assert.Equal("0", Scalar("select ad_flg from jobimportdetail where ad_vn = 92069 and ad_slno = 2"))
                   Finally
                       Ui.AnswerYes = False
                       CloseAll()
                       Exec("delete from jobimportdetail where ad_vn = 92069")
                   End Try
               End Sub)
    End Sub
End Class
