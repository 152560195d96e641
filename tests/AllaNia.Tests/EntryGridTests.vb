Imports allaNia

''' <summary>The KtFlex entry grid and Crystal Reports printing, through the journal voucher.</summary>
Public Class EntryGridTests
    <Fact>
    Public Sub Lines_typed_into_the_grid_reach_the_totals_and_the_print_shows_them_and_exports_a_pdf()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of Journalvoucher)(m.Journal_Voucher)
                   f.Txtvou.Select()
                   ' Two journal lines are typed cell by cell: BANK1 with 75 in column 4 and CASH
                   ' with 75 in column 5, so the totals asserted below must each read 75.
                   Cell(f.KtFlex1, 1, 1, "BANK1")
                   Cell(f.KtFlex1, 1, 4, "75")
                   Cell(f.KtFlex1, 2, 1, "CASH")
                   Cell(f.KtFlex1, 2, 5, "75")
                   Assert.Equal(75.0, Val(f.LblDrtotal.Text))
                   Assert.Equal(75.0, Val(f.LblCrTotal.Text))
                   ' Print saves the voucher, then shows it in the report viewer.
                   f.CmdPrint.PerformClick()
                   ' The viewer opens after the save, so the test polls until a Rpt_Viewer form
                   ' exists before it reads the viewer's toolbar.
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Dim v = Ui.Open(Of Rpt_Viewer)()
                   Dim bar = v.CrptV.Controls.OfType(Of ToolStrip)().First()
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "jv-" & Guid.NewGuid().ToString("N") & ".pdf")
                   ' Ui.SaveAs gives the export its file path, made unique per run; the test waits
                   ' for that file, then reads it as ASCII to find the PDF header and the account
                   ' code.
                   Ui.SaveAs = file
                   bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
                   Ui.Until(Function() IO.File.Exists(file))
                   Dim pdf = IO.File.ReadAllText(file, Text.Encoding.ASCII)
                   Assert.StartsWith("%PDF", pdf)
                   Assert.Contains("BANK1", pdf)
                   v.Close()
                   f.Close()
               End Sub)
    End Sub
End Class
