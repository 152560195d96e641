Imports allaNia

''' <summary>The payment vouchers of Transactions (Payment Voucher Advanced): a line typed into the grid
''' as a user does carries the amount side last typed.</summary>
Public Class PaymentVoucherFaultTests
    <Fact>
    Public Sub A_debit_typed_after_a_credit_on_an_advanced_payment_line_clears_the_credit_and_a_credit_after_a_debit_clears_the_debit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPayvouAdvXgrid)(m.PaymentvoucherADV)
                   TypeIn(f.TxtCode, "BANK1")
                   TypeIn(f.TxtBc, "HO")
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "C001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "CrAmount", "50")
                   Type(g, 0, "DrAmount", "235")
                   Assert.Equal(235.0, Val(f.GridView2.GetRowCellValue(0, "DrAmount")))
                   Assert.Equal(0.0, Val(f.GridView2.GetRowCellValue(0, "CrAmount")))
                   Type(g, 1, "AcCode", "C001")
                   Type(g, 1, "Branch", "HO")
                   Type(g, 1, "DrAmount", "100")
                   Type(g, 1, "CrAmount", "40")
                   Assert.Equal(0.0, Val(f.GridView2.GetRowCellValue(1, "DrAmount")))
                   CloseAll()
               End Sub)
    End Sub
End Class
