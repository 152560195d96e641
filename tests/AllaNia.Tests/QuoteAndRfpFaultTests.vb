Imports allaNia

''' <summary>Faults of the quotation and the request for proposal. Codes start with H4Q so no other test meets them.</summary>
Public Class QuoteAndRfpFaultTests
    ''' <summary>Product code bought and sold at rate with tax percent tax.</summary>
    Private Shared Sub Product(code As String, rate As Double, tax As Double)
        ' The "where not exists" guard makes a second call with the same code add nothing, so
        ' tests and reruns can share a product, and the one rate fills all three rate columns. The
        ' code is placed between quotes as it stands, so it must hold no apostrophe.
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_mrp, pm_tps) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", " & rate & ", " & tax & " where not exists (select 1 from promas where pm_cod = '" & code & "')")
    End Sub

    <Fact>
    Public Sub The_quotation_grid_keeps_its_discount_heading_when_a_line_is_totalled()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H4Q1", 15, 0)
                   ' The screen is opened through its menu item, the way a user reaches it, so
                   ' whatever the menu sets up on opening also runs here.
                   Dim q = OpenFrom(Of QUOTE)(m.QuotationToolStripMenuItem)
                   TypeIn(q.TxtRc, "R01")
                   ' Row 1 is the first line under the heading row; column 1 takes the product
                   ' code and column 3 the quantity.
                   Steps.Cell(q.KtFlex1, 1, 1, "H4Q1")
                   Steps.Cell(q.KtFlex1, 1, 3, "2")
                   ' Two at a rate of 15 with no tax gives a net of 30, which shows the line was
                   ' totalled.
                   Assert.Equal(30.0, Val(q.LblNet.Text))
                   ' Row 0 holds the headings, so totalling the line must leave the text in column
                   ' 8 untouched.
                   Assert.Equal("Disc%", q.KtFlex1.TextMatrix(0, 8))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_request_for_proposal_confirmed_with_no_supplier_ticked_keeps_its_lines()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H4Q2", 10, 0)
                   Dim f = OpenFrom(Of RFP)(m.ReToolStripMenuItem)
                   f.TxtRc.Text = "R01"
                   Steps.Cell(f.KtFlex1, 1, 1, "H4Q2")
                   Steps.Cell(f.KtFlex1, 1, 3, "4")
                   ' Print is clicked before the supplier confirmation, which is the order in
                   ' which the test reaches that step.
                   f.BtnPrint.PerformClick()
                   ' The yes answer is set only around the confirm click and cleared in Finally,
                   ' so a failing click cannot leave later prompts answered yes.
                   Ui.AnswerYes = True
                   Try
                       f.BtnSupOk.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Ui.Until(Function() Ui.LastMessage() = "No supplier selected")
                   ' The lines must survive the refused confirmation: quantity 4 at rate 10 still
                   ' gives a net of 40, and Print stays on so the user can go on.
                   Assert.Equal("H4Q2", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal(40.0, Val(f.LblNet.Text))
                   Assert.True(f.BtnPrint.Enabled)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_tax_inclusive_rate_in_a_request_for_proposal_is_taken_net_of_its_tax()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Product("H4Q3", 110, 10)
                   ' The flag is shared by every screen, so its old value is kept here and put
                   ' back in Finally even when an assertion fails.
                   Dim incl = m_Incl
                   ' The company's rates include tax.
                   m_Incl = "1"
                   Try
                       Dim f = OpenFrom(Of RFP)(m.ReToolStripMenuItem)
                       f.TxtRc.Text = "R01"
                       Steps.Cell(f.KtFlex1, 1, 1, "H4Q3")
                       Steps.Cell(f.KtFlex1, 1, 3, "1")
                       ' 110 with 10% tax in it is 100 before tax.
                       Assert.Equal(100.0, Val(f.KtFlex1.get_TextMatrix(1, 10)))
                       CloseAll()
                   Finally
                       m_Incl = incl
                   End Try
               End Sub)
    End Sub
End Class
