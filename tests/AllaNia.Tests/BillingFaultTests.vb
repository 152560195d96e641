Imports allaNia

''' <summary>Faults of Billing and the POS counter. Codes start with H1B so no other test meets them.</summary>
Public Class BillingFaultTests
    ''' <summary>Product code at rate with qty in stock at HO and unit un, sold to the sales account SALES.</summary>
    Private Shared Sub Product(code As String, rate As Double, qty As Double, un As Double)
        ' Sets up the SALES account first, since the product row inserted below names it in
        ' pm_saaccod.
        Steps.Account("SALES", "SALES ACCOUNT", "SA")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' Both inserts are guarded by not exists, so a second run leaves an existing product or
        ' stock row as it was and does not update its rate, unit or quantity. The stock insert
        ' reads pm_id from promas, so it must run after the product insert. It stocks qty at
        ' branch HO with st_nrt at half the rate, e.g. rate 10 gives 5.
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_saaccod) select '" & code & "', 'ITEM " & code & "', " & un & ", " & rate & ", " & rate & ", 'SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', " & qty & ", " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')"}
            ' Each statement must report success; the SQL text is the failure message.
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>Clicks Billing's data loader; when it shows, load pastes the line (or, Nothing, closes it).</summary>
    Private Shared Sub DataLoad(b As Billing, load As String)
        ' The timer is started before the click, so its ticks can still run from the message loop
        ' while the click has not returned. Every 200 ms it looks for a visible DataLoader.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Ui.Open(Of DataLoader)()
                               ' Until the loader is open and visible, a tick does nothing and the
                               ' next one tries again.
                               If d Is Nothing OrElse Not d.Visible Then Exit Sub
                               ' Stopped first so the clicks below happen once and not again on a
                               ' later tick.
                               t.Stop()
                               If load Is Nothing Then d.btnexit.PerformClick() : Exit Sub
                               ' The tab-separated line goes on the clipboard with a line end,
                               ' then is pasted and confirmed.
                               Clipboard.SetText(load & vbCrLf)
                               d.BtnPaste.PerformClick()
                               d.BtnOk.PerformClick()
                           End Sub
        t.Start()
        b.BtnDataloader.PerformClick()
    End Sub

    Private Shared Sub Close()
        ' The flag is held True only for CloseAll; Finally puts it back even if CloseAll throws,
        ' so later tests start with it False.
        Ui.CloseModalForms = True
        Try
            CloseAll()
        Finally
            Ui.CloseModalForms = False
        End Try
    End Sub

    <Fact>
    Public Sub Billing_keeps_its_lines_when_the_data_loader_is_closed_without_loading()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H1B1", 10, 50, 1)
                   m.BillingToolStripMenuItem.PerformClick()
                   Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                   b.TxtRc.Text = "R01"
                   b.TxtCrCode.Text = "C001"
                   ' The net of 30 checked next is the 3 and the 10 of these pasted fields
                   ' multiplied.
                   DataLoad(b, "H1B1" & vbTab & "ITEM" & vbTab & "3" & vbTab & "0" & vbTab & "10" & vbTab & "0")
                   Assert.Equal("H1B1", b.KtFlex1.TextMatrix(1, 1))
                   Assert.Equal(30.0, Val(b.LblNet.Text))
                   ' Opening the loader again and closing it without loading must leave row 1 and
                   ' the net of 30 as they were.
                   DataLoad(b, Nothing)
                   Assert.Equal("H1B1", b.KtFlex1.TextMatrix(1, 1))
                   Assert.Equal(30.0, Val(b.LblNet.Text))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_POS_line_of_a_product_whose_unit_is_0_is_billed_at_its_rate()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' Unit 0 at rate 20; the net of 20 checked below shows the line is billed at
                   ' the rate, not zeroed by the unit.
                   Product("H1B2", 20, 40, 0)
                   Dim c As New CounterOpen()
                   c.Show()
                   ' A counter is opened with 100 first, and the test waits until that form
                   ' disposes itself before opening POS billing.
                   c.TxtOpb.Text = "100"
                   c.BtnOpen.PerformClick()
                   Ui.Until(Function() c.IsDisposed)
                   Dim p = Screens.OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   p.TxtRc.Text = "R01"
                   TypeIn(p.TxtPc, "H1B2")
                   Assert.Equal(20.0, Val(p.Lblnet.Text))
                   Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_held_bill_that_cannot_be_read_whole_is_recalled_with_its_lines_totalled_and_the_error_shown()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H1B3", 10, 50, 1)
                   m.BillingToolStripMenuItem.PerformClick()
                   Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                   b.TxtRc.Text = "R01"
                   b.TxtCrCode.Text = "C001"
                   DataLoad(b, "H1B3" & vbTab & "ITEM" & vbTab & "3" & vbTab & "0" & vbTab & "10" & vbTab & "0")
                   ' Hold gives back the held bill's file, which XmlDocument reads and rewrites
                   ' below; holding empties the form, so the net drops to 0.
                   Dim held = Hold(b.Btnsave)
                   Assert.Equal(0.0, Val(b.LblNet.Text))
                   ' The held file loses its last line field, as a file written by an older version would.
                   Dim x As New Xml.XmlDocument
                   x.Load(held)
                   ' SelectSingleNode takes only the first Table row's TRD_REM3, and this bill has
                   ' one line.
                   Dim n = x.SelectSingleNode("/DocumentElement/Table/TRD_REM3")
                   n.ParentNode.RemoveChild(n)
                   x.Save(held)
                   ' The last message is kept before the recall, so a different one afterwards
                   ' proves the recall showed the error.
                   Dim shown = Ui.LastMessage()
                   Recall(b.BtnRecall, b.ListHold, held)
                   Assert.NotEqual(shown, Ui.LastMessage())
                   Assert.Equal("H1B3", b.KtFlex1.TextMatrix(1, 1))
                   Assert.Equal(30.0, Val(b.LblNet.Text))
                   Close()
               End Sub)
    End Sub
End Class
