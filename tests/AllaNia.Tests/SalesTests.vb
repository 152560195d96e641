Imports allaNia

''' <summary>Sales billing (Inventory > Transactions > Billing) and the POS counter.</summary>
Public Class SalesTests
    ''' <summary>A pen at 10 with 50 in stock at HO, sold to the sales account SALES.</summary>
    Private Shared Sub Seed()
        ' Both inserts are guarded by not exists, so P1 and its 50 pens at HO are made only once.
        ' The tests therefore compare stock before and after instead of expecting 50.
        Account("SALES", "SALES ACCOUNT", "SA")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_saaccod) select 'P1', 'PEN', 1, 10, 'SALES' where not exists (select 1 from promas where pm_cod = 'P1')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select 'P1', pm_id, 'HO', 50, 6, 10, 12 from promas where pm_cod = 'P1' and not exists (select 1 from stomas where st_cod = 'P1')"}
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>
    ''' Runs the query and returns its first result table.
    ''' </summary>
    Private Shared Function Q(sql As String) As DataTable
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Return Srv.fvGetAQUERY(m_Constring, sql, "", "").Tables(0)
    End Function

    ''' <summary>Opens Billing from its menu item and pastes three pens through its DataLoader.</summary>
    Private Shared Function BillOfThreePens(m As Mainform, salesman As String) As Billing
        m.BillingToolStripMenuItem.PerformClick()
        ' Last takes the newest Billing child, since earlier ones may still be open.
        Dim b = m.MdiChildren.OfType(Of Billing)().Last()
        b.TxtRc.Text = salesman
        b.TxtCrCode.Text = "C001"
        ' The timer starts before BtnDataloader is clicked. If the loader is shown modally, the
        ' click does not return until it closes, so the loader is worked from the timer's 200 ms
        ' ticks once it is seen visible.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Ui.Open(Of DataLoader)()
                               If d Is Nothing OrElse Not d.Visible Then Exit Sub
                               t.Stop()
                               ' One tab-separated line: code P1, name PEN, qty 3, then 0, rate 10
                               ' and 0. Once pasted and confirmed it becomes the bill's line of 3
                               ' × 10 = 30.
                               Clipboard.SetText("P1" & vbTab & "PEN" & vbTab & "3" & vbTab & "0" & vbTab & "10" & vbTab & "0" & vbCrLf)
                               d.BtnPaste.PerformClick()
                               d.BtnOk.PerformClick()
                           End Sub
        t.Start()
        b.BtnDataloader.PerformClick()
        Return b
    End Function

    <Fact>
    Public Sub A_credit_bill_is_saved_with_its_line_and_takes_the_stock()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Seed()
                   ' Stock and the customer's bill count are read first so the asserts below check
                   ' only this bill's effect.
                   Dim stock = CDbl(Q("select sum(st_qty) from stomas where st_cod = 'P1' and st_brcod = 'HO'").Rows(0)(0))
                   Dim bills = CInt(Q("select count(*) from salhead where sh_cucod = 'C001'").Rows(0)(0))
                   Dim b = BillOfThreePens(m, "R01")
                   Assert.Equal(30.0, Val(b.LblNet.Text))
                   b.ChkPrint.Checked = False
                   ' Modal windows are closed only during the save, and Finally switches that off
                   ' even if the click throws.
                   Ui.CloseModalForms = True
                   Try
                       b.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Assert.Equal(bills + 1, CInt(Q("select count(*) from salhead where sh_cucod = 'C001'").Rows(0)(0)))
                   ' The newest C001 bill carries 30, and HO loses the 3 pens sold.
                   Assert.Equal(30.0, CDbl(Q("select sh_amt from salhead where sh_cucod = 'C001' order by sh_id desc").Rows(0)(0)))
                   Assert.Equal(stock - 3, CDbl(Q("select sum(st_qty) from stomas where st_cod = 'P1' and st_brcod = 'HO'").Rows(0)(0)))
                   ' The saved bill is shown in the report viewer, which exports it to a PDF.
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Dim v = Ui.Open(Of Rpt_Viewer)()
                   ' A GUID-named temp file means only this export can satisfy the wait on the
                   ' file.
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "bill-" & Guid.NewGuid().ToString("N") & ".pdf")
                   Ui.SaveAs = file
                   v.CrptV.Controls.OfType(Of ToolStrip)().First().Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
                   Ui.Until(Function() IO.File.Exists(file))
                   Assert.Contains("PEN", IO.File.ReadAllText(file, Text.Encoding.ASCII))
                   v.Close()
                   b.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_bill_without_a_salesman_is_refused()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Seed()
                   ' An empty salesman code must stop the save with the message checked below.
                   Dim b = BillOfThreePens(m, "")
                   Ui.CloseModalForms = True
                   Try
                       b.BtnPrint.PerformClick()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
                   Assert.Equal("Salesman Code blank", Ui.LastMessage())
                   b.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_counter_opens_with_its_opening_cash_and_not_without()
        Ui.Run(Sub()
                   Ui.Login("ADMIN", "admin")
                   Dim f As New CounterOpen()
                   f.Show()
                   ' An empty opening cash is refused with a message and the form stays open. 250
                   ' is then accepted, the form closes and the counter row of m_couid stores 250.
                   f.TxtOpb.Text = ""
                   f.BtnOpen.PerformClick()
                   Ui.Until(Function() Ui.LastMessage() = "Opening Cash Not Entered")
                   f.TxtOpb.Text = "250"
                   f.BtnOpen.PerformClick()
                   Ui.Until(Function() f.IsDisposed)
                   Assert.Equal(250.0, CDbl(Q("select ct_amt from counters where ct_id = " & m_couid).Rows(0)(0)))
               End Sub)
    End Sub
End Class
