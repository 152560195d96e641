Imports allaNia

''' <summary>The contra, payment and PDC out vouchers: what a user types stays on screen when the
''' voucher can't be saved.</summary>
Public Class ContraAndPaymentFaultTests
    <Fact>
    Public Sub A_PDC_out_saved_with_no_bank_code_keeps_its_lines_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of PDCOUT)(m.pdcout)
                   f.Txtvou.Select()
                   Cell(f.KtFlex1, 1, 1, "S001")
                   Cell(f.KtFlex1, 1, 3, "V2NOBANK")
                   Cell(f.KtFlex1, 1, 5, "140")
                   f.CmdSave.PerformClick()
                   Application.DoEvents()
                   Assert.Equal("Code Blank ! Cannot Save", Ui.LastMessage())
                   Assert.Equal("S001", f.KtFlex1.TextMatrix(1, 1).Trim())
                   Assert.Equal(140.0, Val(f.LblTotal.Text))
                   f.Close()
               End Sub)
    End Sub
End Class
