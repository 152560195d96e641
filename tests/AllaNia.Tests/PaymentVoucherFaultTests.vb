Imports allaNia

''' <summary>The payment vouchers of Transactions (Payment Voucher, Branchwise Payment Voucher, Payment Voucher
''' Advanced): a line typed into the grid as a user does carries the amount side last typed, and a voucher the
''' service fails to save stays on screen.</summary>
Public Class PaymentVoucherFaultTests
    ''' <summary>
    ''' In one grid line the amount side typed last wins. Row 0 gets credit 50 then debit 235 and
    ''' must end with debit 235 and credit 0. Row 1 gets debit 100 then credit 40 and must end with
    ''' debit 0.
    ''' </summary>
    <Fact>
    Public Sub A_debit_typed_after_a_credit_on_an_advanced_payment_line_clears_the_credit_and_a_credit_after_a_debit_clears_the_debit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPayvouAdvXgrid)(m.PaymentvoucherADV)
                   TypeIn(f.TxtCode, "BANK1")
                   TypeIn(f.TxtBc, "HO")
                   ' Type writes cells through the grid that Inner returns, the way a user types
                   ' into it.
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "C001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "CrAmount", "50")
                   Type(g, 0, "DrAmount", "235")
                   ' Val turns the cell value into a Double for the comparison.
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

    ''' <summary>
    ''' When the save fails, the typed line, the narration and an enabled Save button must stay, so
    ''' the user can try again.
    ''' </summary>
    <Fact>
    Public Sub A_payment_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of Paymentvoucher)(m.Payment_Voucher)
                   f.Txtvou.Select()
                   ' Row 1, column 1 gets the account and column 5 the amount of the first voucher
                   ' line.
                   Cell(f.KtFlex1, 1, 1, "S001")
                   Cell(f.KtFlex1, 1, 5, "500")
                   f.TxtNar.Text = "T75 NARRATION"
                   ' SaveUnreachable clicks Save while the service cannot be reached.
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("S001", f.KtFlex1.get_TextMatrix(1, 1).Trim())
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The branchwise voucher must also keep its grid line, its narration and an enabled Save
    ''' button after a failed save.
    ''' </summary>
    <Fact>
    Public Sub A_branchwise_payment_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPayvouXgrid)(m.BranchwisePaymentvoucher)
                   ' Focus moves through Txtvou into TxtCode as a user's tabbing would. The bank
                   ' code is then set directly.
                   f.Txtvou.Focus()
                   f.TxtCode.Focus()
                   f.TxtCode.Text = "BANK1"
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "S001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "DrAmount", "145")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("S001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The advanced voucher takes its bank and branch through TypeIn, and must keep its grid line
    ''' and narration when the save fails.
    ''' </summary>
    <Fact>
    Public Sub An_advanced_payment_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRPayvouAdvXgrid)(m.PaymentvoucherADV)
                   TypeIn(f.TxtCode, "BANK1")
                   f.Txtvou.Select()
                   TypeIn(f.TxtBc, "HO")
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "S001")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "DrAmount", "235")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("S001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub
End Class
