Imports allaNia

''' <summary>Faults of DC Return and Customer Wise Sales. Codes start with H5 so no other test
''' meets them.</summary>
Public Class CreditNoteAndDeliveryFaultTests
    ''' <summary>
    ''' Each statement runs through the service on m_Constring. A False result fails the test, and
    ''' the statement itself becomes the failure message.
    ''' </summary>
    Private Shared Sub Sql(s As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
    End Sub

    ''' <summary>A delivery note of qty of code (made at rate with stock at HO) to C001 by rep rc,
    ''' saved as Billing's DC mode saves it.</summary>
    Private Shared Function DcNote(code As String, rate As Double, qty As Double, rc As String) As String
        ' The product is inserted only when its code is absent, so reruns reuse it.
        Sql("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & " where not exists (select 1 from promas where pm_cod = '" & code & "')")
        ' Stock of 50 at HO is added once per code, with st_nrt at half the rate; a rate of 12
        ' gives st_nrt 6 and st_srt and st_mrp 12.
        Sql("insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', 50, " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')")
        ' Billtype 2 with one order line; Tot and Netamt are rate times qty, so 12 × 3 gives the
        ' 36 the return test expects.
        Dim dc As New ClassBilling With {.Billtype = 2, .Brcod = "HO", .Crcode = "C001", .Rc = rc, .Tot = rate * qty, .Netamt = rate * qty, .BillDate = m_Date,
                                         .Orddet = "<NewDataSet><Table><TRD_PC>" & code & "</TRD_PC><TRD_QTY>" & qty & "</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>" & rate & "</TRD_SRT></Table></NewDataSet>",
                                         .Paydet = "", .Offerdet = "", .AddLessDet = ""}
        Dim msg As String = ""
        ' msg comes back from the call, so an empty Billno fails the assertion with that text.
        Call New ClassBillingFn().UpdateOFFERBill(dc, msg)
        Assert.True(dc.Billno <> "", msg)
        Return dc.Billno
    End Function

    ''' <summary>
    ''' A delivery note with an empty rep code must be listed as pending for C001. Once picked, its
    ''' line must fill the return with H5DN and a net of 36.
    ''' </summary>
    <Fact>
    Public Sub A_delivery_note_without_a_salesman_is_taken_into_a_return()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim no = DcNote("H5DN", 12, 3, "")
                   Dim f = Screens.OpenFrom(Of DCReturn)(m.DCReturnToolStripMenuItem)
                   Assert.False(TypeIn(f.TxtCrCode, "C001"))
                   Click(f.CmdCust)
                   Dim pend = CType(f.DgvPend.DataSource, DataTable)
                   ' Single throws unless exactly one pending row has this DCNo; the click on
                   ' column 0 of that row picks it.
                   ClickCell(f.DgvPend, pend.Rows.IndexOf(pend.Select("DCNo = '" & no & "'").Single()), 0)
                   f.BtnPexit.PerformClick()
                   Assert.Equal("H5DN", f.KtFlex1.TextMatrix(1, 1))
                   Assert.Equal(36.0, Val(f.LblNet.Text))
                   ' Modal forms are closed and questions answered Yes only while CloseAll runs.
                   ' Finally resets both, so later tests see normal prompts.
                   Ui.CloseModalForms = True
                   Ui.AnswerYes = True
                   Try
                       CloseAll()
                   Finally
                       Ui.CloseModalForms = False
                       Ui.AnswerYes = False
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A bill H5CS1 of 7 pens at 10 (70) dated 8 Oct 2026 is opened from the list. Pressing Show
    ''' again while its lines are open must still show only that bill's single line.
    ''' </summary>
    <Fact>
    Public Sub Customer_wise_sales_shown_again_keeps_the_lines_of_the_open_bill()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim day As New Date(2026, 10, 8)
                   ' The bill and its line are inserted only when no H5CS1 header exists, so
                   ' reruns don't duplicate them.
                   If Screens.Scalar("select count(*) from salhead where sh_no = 'H5CS1'") = "0" Then
                       Sql("insert into salhead (sh_no, sh_dt, sh_brcod, sh_cucod, sh_name, sh_rc, sh_typ, sh_amt, sh_disamt, sh_tax, sh_cess, sh_coi) values ('H5CS1', '2026-10-08', 'HO', 'C001', 'H5 CUSTOMER', 'R01', 0, 70, 0, 0, 0, 0)")
                       Sql("insert into saldet (sd_shid, sd_dt, sd_slno, sd_pc, sd_pn, sd_uom, sd_qty, sd_frq, sd_un, sd_bun, sd_srt, sd_amt, sd_disamt) select sh_id, sh_dt, 1, 'H5CS', 'H5 PEN', 'NOS', 7, 0, 1, 1, 10, 70, 0 from salhead where sh_no = 'H5CS1'")
                   End If
                   Dim f = OpenFrom(Of CussalesNew)(m.CustomerWiseSalesToolStripMenuItem)
                   ' Both dates are the bill's day, so Show lists that day's bills.
                   f.DtpFr.Value = day
                   f.DtPto.Value = day
                   f.BtnOk.PerformClick()
                   ' First throws if H5CS1 is not listed; BillNo is trimmed before the comparison.
                   Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).First(Function(i) Trim(CStr(f.GridView1.GetRowCellValue(i, "BillNo"))) = "H5CS1")
                   f.GridView1.FocusedRowHandle = h
                   Dim v = f.GridControl1.Controls.OfType(Of DataGridView)().First()
                   v.Focus()
                   ' Enter on the inner grid opens the focused bill's lines, which GridSource then
                   ' holds.
                   Key(v, Keys.Enter)
                   Assert.Equal("H5 PEN", CStr(CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Single()("Product")))
                   ' Show while the bill's lines are open loads that bill again.
                   f.BtnOk.PerformClick()
                   ' The lines are read again after the second Show, and Single requires exactly
                   ' one.
                   Dim lines = CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().ToList()
                   Assert.Equal("H5 PEN", CStr(lines.Single()("Product")))
                   ' The quantity must still be the 7 inserted for the bill.
                   Assert.Equal(7.0, CDbl(lines.Single()("Qty")))
                   f.Close()
               End Sub)
    End Sub
End Class
