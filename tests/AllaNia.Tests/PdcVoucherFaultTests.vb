Imports allaNia

''' <summary>Branch-wise PDC screens (PDC > Branchwise PDC In / Out): lines typed into the grid as a user
''' does, read back from the grid's table.</summary>
Public Class PdcVoucherFaultTests
    ''' <summary>
    ''' Returns the DataTable the form keeps in its SpDt member, read through Field, so the asserts
    ''' check the lines the screen holds rather than what the grid paints.
    ''' </summary>
    Private Shared Function Lines(f As Form) As DataTable
        Return CType(Field(f, "SpDt"), DataTable)
    End Function

    ''' <summary>
    ''' On PDC In, a row given a credit of 300 and then a debit of 100 must end with DrAmount 100
    ''' and CrAmount 0: the later amount replaces the other side instead of the row carrying both.
    ''' </summary>
    <Fact>
    Public Sub A_debit_typed_over_a_credit_on_PDC_in_clears_the_credit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPDCINXgrid)(m.BranchwisePDCInToolStripMenuItem)
                   Dim g = Inner(f.GridControl2)
                   ' The row is filled as a user tabs across it, with the account and branch
                   ' before either amount.
                   Type(g, 0, "AcCode", "S001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "CrAmount", "300")
                   Type(g, 0, "DrAmount", "100")
                   Assert.Equal(100.0, CDbl(Lines(f).Rows(0)("DrAmount")))
                   Assert.Equal(0.0, CDbl(Lines(f).Rows(0)("CrAmount")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The mirror case on PDC Out: a debit of 250 followed by a credit of 40 must leave CrAmount 40
    ''' and DrAmount 0.
    ''' </summary>
    <Fact>
    Public Sub A_credit_typed_over_a_debit_on_PDC_out_clears_the_debit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPDCOUTXgrid)(m.BranchwisePDCOutToolStripMenuItem)
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "C001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "DrAmount", "250")
                   Type(g, 0, "CrAmount", "40")
                   Assert.Equal(40.0, CDbl(Lines(f).Rows(0)("CrAmount")))
                   Assert.Equal(0.0, CDbl(Lines(f).Rows(0)("DrAmount")))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' After a save that SaveUnreachable makes fail, the typed row, the narration and an enabled
    ''' Save button must all still be on the form, so the voucher can be saved again without
    ''' retyping it.
    ''' </summary>
    <Fact>
    Public Sub A_branchwise_PDC_in_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPDCINXgrid)(m.BranchwisePDCInToolStripMenuItem)
                   ' Focus passes through the voucher box into the code box before the code is
                   ' set, as it does when a user tabs there.
                   f.Txtvou.Focus()
                   f.TxtCode.Focus()
                   f.TxtCode.Text = "CASH"
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "C001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "CrAmount", "300")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   ' The account is read back from the grid view's cell, which shows whether the
                   ' row survived on screen.
                   Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_branchwise_PDC_out_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPDCOUTXgrid)(m.BranchwisePDCOutToolStripMenuItem)
                   f.Txtvou.Focus()
                   f.TxtCode.Focus()
                   f.TxtCode.Text = "CASH"
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "C001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "DrAmount", "250")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The same check on the other PDC In screen, whose lines go into a flex grid by row and
    ''' column; account T75QI of type CUA is made first and then typed into the code box.
    ''' </summary>
    <Fact>
    Public Sub A_PDC_in_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T75QI", "T75 PDC IN", "CUA")
                   Dim f = OpenFrom(Of PDCIn)(m.PDCIN)
                   TypeIn(f.TxtCode, "T75QI")
                   f.Txtvou.Select()
                   Cell(f.KtFlex1, 1, 1, "C001")
                   Cell(f.KtFlex1, 1, 3, "CHQ75")
                   Cell(f.KtFlex1, 1, 5, "430")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("C001", f.KtFlex1.TextMatrix(1, 1).Trim())
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' PDC Out takes the same steps, except that the voucher box is selected before the code is
    ''' typed rather than after, and the account made first has type CUL.
    ''' </summary>
    <Fact>
    Public Sub A_PDC_out_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T75QO", "T75 PDC OUT", "CUL")
                   Dim f = OpenFrom(Of PDCOUT)(m.pdcout)
                   f.Txtvou.Select()
                   TypeIn(f.TxtCode, "T75QO")
                   Cell(f.KtFlex1, 1, 1, "S001")
                   Cell(f.KtFlex1, 1, 3, "CHQ75")
                   Cell(f.KtFlex1, 1, 5, "140")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("S001", f.KtFlex1.TextMatrix(1, 1).Trim())
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub
End Class
