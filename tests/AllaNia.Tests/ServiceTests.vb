Imports allaNia

''' <summary>The client, the search window and the account helpers against the web-service stand-in.</summary>
Public Class ServiceTests
    <Fact>
    Public Sub The_client_reads_the_years_of_a_company()
        Ui.Run(Sub()
                   Dim Srv As New DBService.DBService
                   Srv.Url = m_URL
                   ' Company 1 is looked up on the user catalog. The first row's yr_database,
                   ' trimmed, must name the ALLANIAAC catalog.
                   Dim ds = Srv.fvGetYear(m_UConstring, 1)
                   Assert.Equal("ALLANIAAC", ds.Tables(0).Rows(0)("yr_database").ToString().Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub The_branch_lookup_returns_the_picked_code()
        Ui.Run(Sub()
                   Ui.OpenLogin().Close()
                   Dim box As New TextBox With {.Text = "HEAD"}
                   Dim pick As New System.Windows.Forms.Timer With {.Interval = 200}
                   ' rows stays -1 if the search window never shows, so the later assert fails
                   ' instead of hanging on a pick.
                   Dim rows = -1
                   AddHandler pick.Tick, Sub()
                                             Dim s = Ui.Open(Of Search_FrmNew)()
                                             If s Is Nothing OrElse Not s.Visible Then Return
                                             pick.Stop()
                                             ' The row count is recorded before the pick. The
                                             ' assert then shows that "HEAD" matched exactly one
                                             ' branch, whose code is HO.
                                             rows = s.DgvSearch.RowCount
                                             ' Enter in the list picks the focused row.
                                             Dim v = s.GridControl1.Controls.OfType(Of DataGridView)().First()
                                             v.Focus()
                                             Key(v, Keys.Enter)
                                         End Sub
                   pick.Start()
                   m_SrchBranch(box)
                   Assert.Equal(1, rows)
                   Assert.Equal("HO", box.Text.Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub An_account_is_saved_reloaded_and_deleted()
        Ui.Run(Sub()
                   Ui.OpenLogin().Close()
                   Dim Srv As New DBService.DBService
                   Dim Fn As New ClassAcmasFn
                   ' The account carries a name, group, address line and a credit limit of 5000.
                   ' Each is read back after the save.
                   Dim Ac As New ClassAcmas With {.Accod = "T900", .Acnm = "TEST PARTY", .AcGc = "SD", .Adad1 = "LANE 1", .Adcrllimit = 5000}
                   Fn.AddAcmas(Ac, Srv)
                   Dim Back As New ClassAcmas
                   Fn.GetAcmas("T900", Back, Srv)
                   Assert.True(Back.AcExists)
                   Assert.Equal("TEST PARTY", Back.Acnm)
                   Assert.Equal("LANE 1", Back.Adad1.Trim())
                   Assert.Equal(5000.0, Back.Adcrllimit)
                   ' DeleteAcmas answers True when the service refuses (an account in use).
                   Assert.False(Fn.DeleteAcmas("T900", Srv))
                   ' After the delete, a fresh GetAcmas into the same object must report that the
                   ' account no longer exists.
                   Fn.GetAcmas("T900", Back, Srv)
                   Assert.False(Back.AcExists)
               End Sub)
    End Sub
End Class
