Imports System.Threading.Tasks
Imports allaNia

''' <summary>Faults of the receipt screens, each entered through its screen as
''' Mainform opens it.</summary>
Public Class ReceiptVoucherFaultTests
    ''' <summary>
    ''' A debit of 100 is typed on the new line, then a credit of 60 on the same line. The line must
    ''' end with credit 60 and debit 0, so one line carries only one side.
    ''' </summary>
    <Fact>
    Public Sub Advanced_receipt_a_credit_typed_on_a_line_with_a_debit_clears_the_debit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRRctvouAdvXgrid)(m.ReceiptVocuherAdvanced)
                   TypeIn(f.TxtCode, "CASH")
                   ' Selecting the voucher box takes the focus off the account box, so the screen
                   ' handles leaving the cash account before the branch is typed.
                   f.Txtvou.Select()
                   TypeIn(f.TxtBc, "HO")
                   Dim g = Inner(f.GridControl2)
                   ' The grid's last row is the one that takes a new line; the branchwise test
                   ' relies on this to add its second line after the first.
                   Dim r = g.RowCount - 1
                   Type(g, r, "AcCode", "C001")
                   Type(g, r, "Branch", "HO")
                   Type(g, r, "DrAmount", "100")
                   Type(g, r, "CrAmount", "60")
                   Assert.Equal(60.0, rnull(f.GridView2.GetRowCellValue(0, "CrAmount")))
                   Assert.Equal(0.0, rnull(f.GridView2.GetRowCellValue(0, "DrAmount")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Branchwise_receipt_a_long_stored_remark_is_cut_on_its_own_line_not_written_over_another()
        ' Cut into another line, the long remark stays long, and the grid redraws without end.
        Dim run = Task.Run(Sub() Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRRctvouXgrid)(m.branchwisereceiptvoucher)
                   TypeIn(f.TxtCode, "CASH")
                   f.Txtvou.Select()
                   ' The voucher number the screen shows once its box has focus is kept, both to
                   ' find the saved ledger rows and to load the voucher again.
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtBc.Text = "HO"
                   Dim g = Inner(f.GridControl2)
                   For Each line In {"C001", "S001"}
                       Dim r = g.RowCount - 1
                       Type(g, r, "AcCode", line)
                       Type(g, r, "Branch", "HO")
                       Type(g, r, "CrAmount", "50")
                   Next
                   f.CmdSave.PerformClick()
                   ' After saving, the S001 line's stored remark is made 110 characters long, ten
                   ' more than the 100 the reloaded grid must keep.
                   Exec("update ledger set le_rem='" & New String("R"c, 110) & "' where le_vtyp='M1' and le_vn=" & vn & " and le_cod='S001'")
                   ' Typing the number back into the voucher box loads the saved voucher into the
                   ' grid.
                   TypeIn(f.Txtvou, vn.ToString())
                   g.Refresh()
                   ' DoEvents lets the grid paint before its table is read, so a redraw that never
                   ' settles happens inside the timed task.
                   Application.DoEvents()
                   Dim back = CType(Field(f, "SpDt"), DataTable)
                   Assert.Equal("C001", back.Rows(0)("AcCode").ToString())
                   ' Row 0 is the C001 line, and none of the R's cut from S001's remark may land
                   ' in it.
                   Assert.DoesNotContain("R", back.Rows(0)("Remark").ToString())
                   Assert.Equal(New String("R"c, 100), back.Rows(1)("Remark").ToString())
                   f.Close()
               End Sub))
        ' The UI work runs in its own task, so this wait can give up after 120 seconds and fail
        ' the test instead of hanging the whole run.
        Assert.True(run.Wait(TimeSpan.FromSeconds(120)), "the screen stopped answering on loading the voucher")
    End Sub

    ''' <summary>
    ''' This is the same fault on the plain receipt screen, whose lines are cells of a flex grid.
    ''' Row 1, column 1 takes the account that is read back, and column 5 takes the 700.
    ''' </summary>
    <Fact>
    Public Sub A_receipt_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of ReceiptVoucher)(m.Receipt_Voucher)
                   f.Txtvou.Select()
                   Cell(f.KtFlex1, 1, 1, "C001")
                   Cell(f.KtFlex1, 1, 5, "700")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   ' The typed line, the narration and an enabled Save button together show that
                   ' the failed save left the voucher as it was entered.
                   Assert.Equal("C001", f.KtFlex1.get_TextMatrix(1, 1).Trim())
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_branchwise_receipt_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRRctvouXgrid)(m.branchwisereceiptvoucher)
                   TypeIn(f.TxtCode, "CASH")
                   f.Txtvou.Select()
                   f.TxtBc.Text = "HO"
                   Dim g = Inner(f.GridControl2)
                   Dim r = g.RowCount - 1
                   Type(g, r, "AcCode", "C001")
                   Type(g, r, "Branch", "HO")
                   Type(g, r, "CrAmount", "50")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' This is the advanced screen's version of the same fault, with a credit of 60 on one line.
    ''' </summary>
    <Fact>
    Public Sub An_advanced_receipt_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of BRRctvouAdvXgrid)(m.ReceiptVocuherAdvanced)
                   TypeIn(f.TxtCode, "CASH")
                   f.Txtvou.Select()
                   TypeIn(f.TxtBc, "HO")
                   Dim g = Inner(f.GridControl2)
                   Dim r = g.RowCount - 1
                   Type(g, r, "AcCode", "C001")
                   Type(g, r, "Branch", "HO")
                   Type(g, r, "CrAmount", "60")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub
End Class
