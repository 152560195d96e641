Imports allaNia

''' <summary>Faults of the ledgers, the outstanding lists, Location Return and the main window.
''' Codes start with H8 so no other test meets them.</summary>
Public Class LedgerAndMenuFaultTests
    <Fact>
    Public Sub Location_return_of_a_location_with_nothing_issued_lists_no_product()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Exec("insert into location (l_no, l_des) select 'H8VAN', 'EMPTY VAN' where not exists (select 1 from location where l_no = 'H8VAN')")
                   Try
                       Dim f = OpenFrom(Of LocReturn)(m.LocationIssueToolStripMenuItem1)
                       Assert.False(TypeIn(f.TxtCrCode, "H8VAN"))
                       Assert.Equal("EMPTY VAN", f.LblCrcode.Text)
                       Assert.Equal(0, f.DgvRpt.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
