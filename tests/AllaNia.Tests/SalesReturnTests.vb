Imports allaNia

''' <summary>The last sales jobs: DC Return (Inventory > Transactions) and Bill Edit
''' (Inventory > Tools). Codes start with S3 so no other test meets them.</summary>
Public Class SalesReturnTests
    ''' <summary>Product code at rate with qty in stock at HO, sold to the sales account S3SALES.</summary>
    Private Shared Sub Product(code As String, rate As Double, qty As Double)
        ' The sales account is set up before the product because the product row inserted below
        ' names S3SALES in pm_saaccod.
        Steps.Account("S3SALES", "S3 SALES ACCOUNT", "SA")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' Each insert is guarded by not exists, so later calls with the same code change nothing.
        ' Stock is seeded only on the first run, which is why the tests compare before and after
        ' values. The stock row takes pm_id from the product row, so the promas insert must come
        ' first. Its net rate is half the rate: rate 12 gives st_nrt 6.
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_saaccod) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", 'S3SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', " & qty & ", " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')"}
            ' The SQL text is the failure message, so a refused statement shows which one it was.
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>
    ''' Sums every HO stock row of the code, so the result is the branch's whole quantity however
    ''' many rows the code has.
    ''' </summary>
    Private Shared Function Stock(code As String) As Double
        Return Val(Screens.Scalar("select sum(st_qty) from stomas where st_cod = '" & code & "' and st_brcod = 'HO'"))
    End Function

    ''' <summary>A delivery note of qty of code to C001, saved as Billing's DC mode saves it.</summary>
    Private Shared Function DcNote(code As String, rate As Double, qty As Double) As String
        ' Total and net are rate times qty, for example 12 × 3 = 36 in the first test. Orddet
        ' carries the single line as one Table row of a NewDataSet, with code, qty, TRD_BUN 1 and
        ' rate in its TRD_ fields.
        Dim dc As New ClassBilling With {.Billtype = 2, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = rate * qty, .Netamt = rate * qty, .BillDate = m_Date,
                                         .Orddet = "<NewDataSet><Table><TRD_PC>" & code & "</TRD_PC><TRD_QTY>" & qty & "</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>" & rate & "</TRD_SRT></Table></NewDataSet>",
                                         .Paydet = "", .Offerdet = "", .AddLessDet = ""}
        Dim msg As String = ""
        ' UpdateOFFERBill sets dc.Billno when the save succeeds and leaves a reason in msg. An
        ' empty number fails the test with that reason, and a non-empty one is the number the
        ' return screen looks up.
        Call New ClassBillingFn().UpdateOFFERBill(dc, msg)
        Assert.True(dc.Billno <> "", msg)
        Return dc.Billno
    End Function

    Private Shared Sub Close()
        ' Both flags hold only while CloseAll runs, so it can close modal windows and take yes for
        ' any prompt. Finally clears them even if CloseAll throws, so later steps see prompts as
        ' usual.
        Ui.CloseModalForms = True
        Ui.AnswerYes = True
        Try
            CloseAll()
        Finally
            Ui.CloseModalForms = False
            Ui.AnswerYes = False
        End Try
    End Sub

    ''' <summary>The text of the report the viewer shows, exported as PDF.</summary>
    Private Shared Function Printed() As String
        ' The viewer may appear after the save has returned, so its arrival is awaited before it
        ' is used.
        Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
        Dim v = Ui.Open(Of Rpt_Viewer)()
        ' The Export button is found by its text on the first ToolStrip inside the viewer's
        ' control.
        Dim bar = v.CrptV.Controls.OfType(Of ToolStrip)().First()
        ' A fresh GUID in the name means a file left by an earlier run can never end the wait
        ' below early.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "s3-" & Guid.NewGuid().ToString("N") & ".pdf")
        ' SaveAs is set before the click so the export's save dialog receives this path.
        Ui.SaveAs = file
        bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
        Ui.Until(Function() IO.File.Exists(file))
        v.Close()
        ' The file is read as ASCII so plain strings in the PDF, such as the product code, can be
        ' found with Contains.
        Return IO.File.ReadAllText(file, Text.Encoding.ASCII)
    End Function

    <Fact>
    Public Sub A_delivery_note_is_returned_and_its_stock_comes_back()
        ' Stock trace: after the note of 3 the HO stock is was − 3. Returning 2 of them leaves was
        ' − 1, the note keeps 3 − 2 = 1 unreturned, and the return is worth 2 × 12 = 24.
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S3DR", 12, 20)
                   Dim was = Stock("S3DR")
                   Dim no = DcNote("S3DR", 12, 3)
                   Assert.Equal(was - 3, Stock("S3DR"))
                   Dim f = Screens.OpenFrom(Of DCReturn)(m.DCReturnToolStripMenuItem)
                   ' The test requires TypeIn to report False for this known customer. In Bill
                   ' Edit a known bill also gives False, while an unknown one gives True.
                   Assert.False(TypeIn(f.TxtCrCode, "C001"))
                   TypeIn(f.TxtRc, "R01")
                   ' CmdCust fills DgvPend with the customer's pending notes. The row is picked by
                   ' DCNo so notes left by other tests don't matter, and Single fails unless this
                   ' note is listed exactly once.
                   Click(f.CmdCust)
                   Dim pend = CType(f.DgvPend.DataSource, DataTable)
                   ' A click on the note's row ticks it.
                   ClickCell(f.DgvPend, pend.Rows.IndexOf(pend.Select("DCNo = '" & no & "'").Single()), 0)
                   ' BtnPexit moves the ticked note's lines into KtFlex1, whose row 1, column 1
                   ' must then hold the product code.
                   f.BtnPexit.PerformClick()
                   Assert.Equal("S3DR", f.KtFlex1.TextMatrix(1, 1))
                   ' Two of the three come back.
                   Steps.Cell(f.KtFlex1, 1, 3, "2")
                   ' The print button saves the return; Printed then waits for the report viewer
                   ' and reads the exported text.
                   f.BtnPrint.PerformClick()
                   Dim pdf = Printed()
                   Assert.Contains("S3DR", pdf)
                   Assert.Equal(was - 1, Stock("S3DR"))
                   ' The note's own lines keep count of what came back: 3 sent less 2 returned
                   ' leaves 1.
                   Assert.Equal("1", Screens.Scalar("select sum(d.sd_qty - d.sd_retqty) from dcsaldet d join dcsalhead h on h.sh_id = d.sd_shid where h.sh_no = '" & no & "' and h.sh_brcod = 'HO'"))
                   ' The newest return head with an S3DR line is taken, so returns from earlier
                   ' runs don't interfere. Its amount is 2 × 12.
                   Assert.Equal("24", Screens.Scalar("select h.sh_amt from dcrethead h join dcretdet d on d.sd_shid = h.sh_id where d.sd_pc = 'S3DR' order by h.sh_id desc"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_delivery_note_return_without_a_customer_is_refused()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' The count is taken first so the check below proves the refused save added no
                   ' return head.
                   Dim before = Screens.Scalar("select count(*) from dcrethead")
                   Dim f = Screens.OpenFrom(Of DCReturn)(m.DCReturnToolStripMenuItem)
                   ' The salesman is filled but the customer code is not, so the customer check is
                   ' the one that must stop the save.
                   f.TxtRc.Text = "R01"
                   f.BtnPrint.PerformClick()
                   Assert.Equal("Customer Code Not Entered", Ui.LastMessage())
                   Assert.Equal(before, Screens.Scalar("select count(*) from dcrethead"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_bill_is_loaded_edited_and_saved_again()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S3BE", 10, 50)
                   ' was is read before this bill is saved. The final was − 5 therefore shows the
                   ' edited qty replaced the first 2 rather than adding to them, which would give
                   ' was − 7.
                   Dim was = Stock("S3BE")
                   Dim bill As New ClassBilling With {.Billtype = 0, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = 20, .Netamt = 20, .BillDate = m_Date,
                                                      .Orddet = "<NewDataSet><Table><TRD_PC>S3BE</TRD_PC><TRD_QTY>2</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>10</TRD_SRT></Table></NewDataSet>",
                                                      .Paydet = "", .Offerdet = "", .AddLessDet = ""}
                   Dim msg As String = ""
                   Call New ClassBillingFn().UpdateOFFERBill(bill, msg)
                   Assert.True(bill.Billno <> "", msg)
                   Dim f = Screens.OpenFrom(Of BillEdit)(m.BillEditToolStripMenuItem)
                   Assert.False(TypeIn(f.TxtBillno, bill.Billno))
                   Assert.Equal("S3BE", f.KtFlex1.TextMatrix(1, 1))
                   ' Column 3 holds the line's qty, 2 as billed.
                   Assert.Equal(2.0, Val(f.KtFlex1.TextMatrix(1, 3)))
                   ' The line's code is entered again (its stock is shown), then the new qty.
                   Steps.Cell(f.KtFlex1, 1, 1, "S3BE")
                   Steps.Cell(f.KtFlex1, 1, 3, "5")
                   ' Modal windows opened by the save are closed only for this click, and Finally
                   ' turns that off again even if the click throws.
                   Ui.CloseModalForms = True
                   Try
                       f.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   ' Exactly one head under the same number shows the edit rewrote the bill
                   ' instead of saving a second one. Its amount is 5 × 10 = 50.
                   Assert.Equal("1", Screens.Scalar("select count(*) from salhead where sh_no = '" & bill.Billno & "' and sh_brcod = 'HO'"))
                   Assert.Equal("50", Screens.Scalar("select sh_amt from salhead where sh_no = '" & bill.Billno & "' and sh_brcod = 'HO'"))
                   Assert.Equal(was - 5, Stock("S3BE"))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub An_unknown_bill_number_is_not_loaded_for_edit()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = Screens.OpenFrom(Of BillEdit)(m.BillEditToolStripMenuItem)
                   ' An unknown number makes TypeIn report True and leaves the grid's first code
                   ' cell blank.
                   Assert.True(TypeIn(f.TxtBillno, "S3NOBILL"))
                   Assert.Equal("", Trim(f.KtFlex1.TextMatrix(1, 1)))
                   Close()
               End Sub)
    End Sub

    ''' <summary>Sales Return c of bill no to C001: its lines recalled with the bill button, qty typed
    ''' into the first line, saved with the print button.</summary>
    Private Shared Sub ReturnOf(c As CreditNote, no As String, qty As Integer)
        ' The customer code is typed as a user would type it, while salesman and bill number are
        ' set directly. BtnSrt then recalls that bill's lines into KtFlex1, where column 3 of row
        ' 1 is the qty.
        TypeIn(c.TxtCrCode, "C001")
        c.TxtRc.Text = "R01"
        c.txtorderno.Text = no
        c.BtnSrt.PerformClick()
        Steps.Cell(c.KtFlex1, 1, 3, CStr(qty))
        Ui.CloseModalForms = True
        Try
            c.BtnPrint.PerformClick()
        Finally
            Ui.CloseModalForms = False
        End Try
    End Sub

    <Fact>
    Public Sub A_sales_return_is_tied_to_its_bill_so_the_bill_is_not_returned_twice()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("S3SB", 10, 20)
                   ' The bill sells 3 at 10 = 30, with one pay line of 30 under C001.
                   Dim b As New ClassBilling With {.Billtype = 0, .Brcod = "HO", .Crcode = "C001", .Rc = "R01", .Tot = 30, .Netamt = 30, .BillDate = m_Date,
                                                   .Orddet = "<NewDataSet><Table><TRD_PC>S3SB</TRD_PC><TRD_QTY>3</TRD_QTY><TRD_BUN>1</TRD_BUN><TRD_SRT>10</TRD_SRT></Table></NewDataSet>",
                                                   .Paydet = "<NewDataSet><Table><PAY_COD>C001</PAY_COD><PAY_RATE>30</PAY_RATE><PAY_QTY>1</PAY_QTY><PAY_AMT>30</PAY_AMT></Table></NewDataSet>"}
                   Dim msg As String = ""
                   Call New ClassBillingFn().UpdateOFFERBill(b, msg)
                   Assert.True(b.Billno <> "", msg)
                   ' was is read after the sale, so each return shows as a rise from it.
                   Dim was = Stock("S3SB")
                   Dim c = Screens.OpenFrom(Of CreditNote)(m.SalesReturnToolStripMenuItem)
                   ReturnOf(c, b.Billno, 1)
                   Assert.Equal(was + 1, Stock("S3SB"))
                   ' The return head's sh_ordno holds the bill number, which ties the return to
                   ' its bill.
                   Assert.Equal(b.Billno, Screens.Scalar("select h.sh_ordno from srethead h join sretdet d on d.sd_shid = h.sh_id where d.sd_pc = 'S3SB' order by h.sh_id desc"))
                   ' On the second return, 1 of the 3 is already back, so 1 + 3 = 4 would exceed
                   ' the 3 sold. The return is refused and the stock stays at was + 1.
                   ReturnOf(c, b.Billno, 3)
                   Assert.Equal("Qty is more than sales qty for ITEM S3SB", Ui.LastMessage())
                   Assert.Equal(was + 1, Stock("S3SB"))
                   Close()
               End Sub)
    End Sub
End Class
