Imports allaNia

''' <summary>Report screens whose Show is pressed again on the same form. Codes start with H9 so no
''' other test meets them.</summary>
Public Class GroupTotalFaultTests
    ''' <summary>The group row of the grid, as the grid shows it under its rows, whose text holds what.</summary>
    Private Shared Function GroupRow(g As Control, what As String) As String
        Application.DoEvents()
        Dim footer = g.Controls.OfType(Of TextBox)().First(Function(b) b.Multiline AndAlso b.ReadOnly)
        Dim row = footer.Lines.FirstOrDefault(Function(l) l.IndexOf(what, StringComparison.OrdinalIgnoreCase) >= 0)
        Assert.True(row IsNot Nothing, what & " not in " & footer.Text)
        Return row
    End Function

    <Fact>
    Public Sub Unadjusted_receipt_shown_twice_shows_the_party_total_once()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("H9U1", "H9 UNADJ PARTY", "SD")
                   PostReceipt(m_Date, "H9U1", 417, "H9U" & DateTime.Now.Ticks Mod 1000000)
                   Dim f = OpenFrom(Of UnAdjRct)(m.UnadjustedReceiptToolStripMenuItem)
                   f.MskDtf.Value = New Date(2026, 4, 1)
                   f.MskDtt.Value = New Date(2027, 3, 31)
                   f.BtnOk.PerformClick()
                   Dim once = GroupRow(f.GridControl1, "H9 Unadj Party")
                   Assert.Single(Text.RegularExpressions.Regex.Matches(once, "Amount ").Cast(Of Object)())
                   f.BtnOk.PerformClick()
                   Assert.Equal(once, GroupRow(f.GridControl1, "H9 Unadj Party"))
                   f.Close()
               End Sub)
    End Sub
End Class
