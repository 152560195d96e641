Imports allaNia

''' <summary>The DevExpress grid of a register screen: rows from the database, exported to a file.</summary>
Public Class GridTests
    <Fact>
    Public Sub The_ledger_shows_an_accounts_lines_and_exports_them()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   ' A journal through the program's own helper, as Journalvoucher saves one.
                   Dim Srv As New DBService.DBService
                   ' The journal is written straight through ClassJVFn, its voucher number from
                   ' Get_Vou, so the ledger has a BANK1 line without driving Journalvoucher.
                   Dim JvFn As New ClassJVFn
                   Dim Jv As New ClassJV With {.Brcod = "HO", .Nar = "GRID EXPORT", .Ledt = Format(m_Date, "yyyy-MM-dd"), .Vouno = JvFn.Get_Vou(Srv)}
                   ' The lines travel as the XML of a DataTable named "Table" with columns le_sn,
                   ' le_cod, le_DRamt, le_CRamt and le_rem; AddJv receives that XML in Jv.Det.
                   Dim Det As New DataTable("Table")
                   For Each c In {"le_sn", "le_cod", "le_DRamt", "le_CRamt", "le_rem"}
                       Det.Columns.Add(c)
                   Next
                   ' 432 debit on BANK1 against 432 credit on CASH keeps the journal balanced.
                   Det.Rows.Add(1, "BANK1", 432, 0, "GRID EXPORT")
                   Det.Rows.Add(2, "CASH", 0, 432, "GRID EXPORT")
                   Dim W As New IO.StringWriter
                   Det.WriteXml(W)
                   Jv.Det = W.ToString()
                   JvFn.AddJv(Jv, Jv.Det, Srv)

                   m.Ledger.PerformClick()
                   Dim l = m.MdiChildren.OfType(Of LedgerNew)().Single()
                   l.TxtCode.Text = "BANK1"
                   ' The period runs from the day before m_Date to m_Date, which covers the
                   ' journal dated m_Date.
                   l.MskDtf.Value = m_Date.AddDays(-1)
                   l.MskDtt.Value = m_Date
                   l.BtnOk.PerformClick()
                   ' The test waits for at least one row in the grid before exporting.
                   Ui.Until(Function() l.GridView1.RowCount > 0)
                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "ledger-" & Guid.NewGuid().ToString("N") & ".csv")
                   Ui.SaveAs = file
                   ' Picking entry 5 of the export combo starts the export to the Ui.SaveAs path;
                   ' the test waits for that file and checks 432 is in it.
                   l.CmbExport.SelectedIndex = 5
                   Ui.Until(Function() IO.File.Exists(file))
                   Assert.Contains("432", IO.File.ReadAllText(file))
                   l.Close()
               End Sub)
    End Sub
End Class
