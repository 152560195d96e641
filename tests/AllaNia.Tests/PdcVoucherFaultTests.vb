Imports allaNia

''' <summary>Branch-wise PDC screens (PDC > Branchwise PDC In / Out): lines typed into the grid as a user
''' does, read back from the grid's table.</summary>
Public Class PdcVoucherFaultTests
    Private Shared Function Lines(f As Form) As DataTable
        Return CType(Field(f, "SpDt"), DataTable)
    End Function

    <Fact>
    Public Sub A_debit_typed_over_a_credit_on_PDC_in_clears_the_credit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPDCINXgrid)(m.BranchwisePDCInToolStripMenuItem)
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "S001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "CrAmount", "300")
                   Type(g, 0, "DrAmount", "100")
                   Assert.Equal(100.0, CDbl(Lines(f).Rows(0)("DrAmount")))
                   Assert.Equal(0.0, CDbl(Lines(f).Rows(0)("CrAmount")))
                   f.Close()
               End Sub)
    End Sub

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
End Class
