Imports allaNia

''' <summary>Screens that ended the program or showed nothing (issue 58, points 2 to 4), each run as a user does it.
''' Codes start with X58.</summary>
Public Class ScreenLockTests2
    <Fact>
    Public Sub A_loyalty_types_line_typed_after_a_header_click_is_tabbed_out_of_and_saved()
        Ui.Run(Sub()
                   Dim m = T2.Admin()
                   Try
                       Dim f = OpenFrom(Of LoyaltyType)(m.LoyaltyTypesToolStripMenuItem)
                       TypeIn(f.TxtCode, "")
                       TypeIn(f.Txtname, "X58 TYPE")
                       Dim g = f.DgvDet
                       ClickCell(g, -1, 0)
                       ' Group, Category left blank and Disc %, each left with Tab from its editor.
                       ClickCell(g, 0, 0)
                       For Each t In {"X58G", "", "5"}
                           g.BeginEdit(True)
                           g.EditingControl.Text = t
                           Key(g.EditingControl, Keys.Tab)
                       Next
                       Click(f.CmdSave)
                       TypeIn(f.TxtCode, Scalar("select max(lt_id) from loyaltytype where lt_nm = 'X58 TYPE'"))
                       Assert.Equal("X58G", Trim(RnullS(g.Rows(0).Cells("LD_GPCOD").Value)))
                       Assert.Equal(5.0, Val(g.Rows(0).Cells("LD_PER").Value))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
