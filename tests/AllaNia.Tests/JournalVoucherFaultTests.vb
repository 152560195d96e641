Imports allaNia

''' <summary>The branch-wise journals (Transactions > Branchwise Journal Voucher, and its MCR and MDR forms)
''' and the branch-wise MCR and MDR vouchers: a voucher typed into the grid, saved, and opened again by its
''' number, or kept on screen when the service cannot save it.</summary>
Public Class JournalVoucherFaultTests
    ''' <summary>A remark longer than the 100 characters the grid shows, kept on a voucher's second line.</summary>
    Private Shared ReadOnly LongRemark As String = New String("R"c, 60) & New String("Z"c, 70)

    <Fact>
    Public Sub A_long_remark_on_an_opened_MCR_journal_is_cut_on_its_own_line_and_not_copied_to_the_first()
        ' The 120-second limit goes through RunWithin, so a grid that stops answering fails this
        ' test alone. The MCR form takes its amounts in CrAmount, and JX is the le_vtyp that
        ' SaveTwoLines' ledger update matches.
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRJVMCRXgrid)(m.BranchwiseJvmcr)
                           ' SaveTwoLines saves C001 remarked FIRST and S001 remarked SECOND at
                           ' branch T67. It then overwrites only S001's ledger remark with the
                           ' 130-character LongRemark and reopens the voucher by its number.
                           SaveTwoLines(f.Txtvou, f.TxtCode, f.TxtBc, f.GridControl2, "CrAmount", f.CmdSave, "JX")
                           ' The expected second remark is the first 100 characters of LongRemark,
                           ' which are 60 R's and 40 Z's. The first line must still read FIRST,
                           ' showing that the long text was not carried up to it.
                           Assert.Equal({"FIRST", Left(LongRemark, 100)}, Remarks(f))
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub A_long_remark_on_an_opened_MDR_journal_is_cut_on_its_own_line_and_not_copied_to_the_first()
        ' This is the same path as the MCR test, except that the amount goes into DrAmount and the
        ' ledger rows are matched by le_vtyp JY.
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRJVMDRXgrid)(m.BranchwiseJvMdr)
                           SaveTwoLines(f.Txtvou, f.TxtCode, f.TxtBc, f.GridControl2, "DrAmount", f.CmdSave, "JY")
                           Assert.Equal({"FIRST", Left(LongRemark, 100)}, Remarks(f))
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub A_long_remark_on_an_opened_branchwise_journal_is_cut_on_its_own_line_and_not_copied_to_the_first()
        ' No header account is typed here. Instead the two lines balance each other: BANK1 is
        ' debited 25 and CASH credited 25, both at branch HO. That is why this test types its
        ' lines itself rather than calling SaveTwoLines.
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BrJVXgrid)(m.BranchwiseJournalVoucher)
                           f.Txtvou.Select()
                           ' The number is read after the box is selected and before the save. It
                           ' is reused to find the voucher's ledger rows and to reopen the
                           ' voucher.
                           Dim vn = Val(f.Txtvou.Text)
                           f.TxtBc.Text = "HO"
                           Dim g = Inner(f.GridControl2)
                           For Each line In {({"BANK1", "DrAmount", "FIRST"}), ({"CASH", "CrAmount", "SECOND"})}
                               ' Each line goes to the last row, RowCount - 1. The second line
                               ' therefore lands on the row that follows the first one once it is
                               ' typed.
                               Dim r = g.RowCount - 1
                               Type(g, r, "AcCode", line(0))
                               Type(g, r, "Branch", "HO")
                               Type(g, r, line(1), "25")
                               Type(g, r, "Remark", line(2))
                           Next
                           f.CmdSave.PerformClick()
                           ' Only the CASH line, the second one, gets the long remark. Its ledger
                           ' rows are matched by le_vtyp MJ and the number read before saving.
                           Exec("update ledger set le_rem='" & LongRemark & "' where le_vtyp='MJ' and le_vn=" & vn & " and le_cod='CASH'")
                           ' Retyping the number reopens the saved voucher. The refresh and
                           ' DoEvents let the reloaded lines settle before Remarks reads the
                           ' screen's table.
                           TypeIn(f.Txtvou, vn.ToString())
                           g.Refresh()
                           Application.DoEvents()
                           Assert.Equal({"FIRST", Left(LongRemark, 100)}, Remarks(f))
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub The_MCR_journal_s_balance_label_names_the_account_of_the_line_whose_branch_is_typed()
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRJVMCRXgrid)(m.BranchwiseJvmcr)
                           BranchOfFirstLine(f.Txtvou, f.TxtCode, f.ChkBalanc, f.GridControl2)
                           ' The trailing space stops a longer name that merely starts with these
                           ' words from passing.
                           Assert.StartsWith("ALPHA STORES ", f.Lblgridbal.Text)
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub The_MDR_journal_s_balance_label_names_the_account_of_the_line_whose_branch_is_typed()
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRJVMDRXgrid)(m.BranchwiseJvMdr)
                           BranchOfFirstLine(f.Txtvou, f.TxtCode, f.ChkBalanc, f.GridControl2)
                           Assert.StartsWith("ALPHA STORES ", f.Lblgridbal.Text)
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub An_MDR_journal_the_service_fails_to_save_stays_on_screen()
        ' A single line is typed: C001 at branch T67, which differs from the header's HO, with an
        ' amount of 25. After SaveUnreachable has taken the Save button, the line, the narration
        ' and an enabled Save must all still be on screen.
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRJVMDRXgrid)(m.BranchwiseJvMdr)
                           Branch()
                           f.Txtvou.Select()
                           TypeIn(f.TxtCode, "CASH")
                           f.TxtBc.Text = "HO"
                           Dim g = Inner(f.GridControl2)
                           Type(g, 0, "AcCode", "C001")
                           Type(g, 0, "Branch", "T67")
                           Type(g, 0, "DrAmount", "25")
                           f.TxtNar.Text = "T75 NARRATION"
                           SaveUnreachable(f.CmdSave)
                           ' The value is read through GridView2, so it is the bound row's value,
                           ' not just text left in an editor.
                           Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                           Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                           Assert.True(f.CmdSave.Enabled)
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub An_MCR_journal_the_service_fails_to_save_stays_on_screen()
        ' This is the MCR journal's twin of the MDR test above; the only difference is that the
        ' amount goes into CrAmount.
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRJVMCRXgrid)(m.BranchwiseJvmcr)
                           Branch()
                           f.Txtvou.Select()
                           TypeIn(f.TxtCode, "CASH")
                           f.TxtBc.Text = "HO"
                           Dim g = Inner(f.GridControl2)
                           Type(g, 0, "AcCode", "C001")
                           Type(g, 0, "Branch", "T67")
                           Type(g, 0, "CrAmount", "25")
                           f.TxtNar.Text = "T75 NARRATION"
                           SaveUnreachable(f.CmdSave)
                           Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                           Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                           Assert.True(f.CmdSave.Enabled)
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub A_branchwise_MCR_voucher_the_service_fails_to_save_stays_on_screen()
        ' The MCR voucher form is opened from BranchwiseVoucherMCR and takes its amount in
        ' CrAmount.
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRMCRVOUXgrid)(m.BranchwiseVoucherMCR)
                           Branch()
                           f.Txtvou.Select()
                           TypeIn(f.TxtCode, "CASH")
                           f.TxtBc.Text = "HO"
                           Dim g = Inner(f.GridControl2)
                           Type(g, 0, "AcCode", "C001")
                           Type(g, 0, "Branch", "T67")
                           Type(g, 0, "CrAmount", "25")
                           f.TxtNar.Text = "T75 NARRATION"
                           SaveUnreachable(f.CmdSave)
                           Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                           Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                           Assert.True(f.CmdSave.Enabled)
                           f.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub A_branchwise_MDR_voucher_the_service_fails_to_save_stays_on_screen()
        ' The MDR voucher form is opened from the BranchwiseVoucher item and takes its amount in
        ' DrAmount.
        RunWithin(120, Sub()
                           Dim m = Admin()
                           Dim f = OpenFrom(Of BRMDRVOUXgrid)(m.BranchwiseVoucher)
                           Branch()
                           f.Txtvou.Select()
                           TypeIn(f.TxtCode, "CASH")
                           f.TxtBc.Text = "HO"
                           Dim g = Inner(f.GridControl2)
                           Type(g, 0, "AcCode", "C001")
                           Type(g, 0, "Branch", "T67")
                           Type(g, 0, "DrAmount", "25")
                           f.TxtNar.Text = "T75 NARRATION"
                           SaveUnreachable(f.CmdSave)
                           Assert.Equal("C001", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                           Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                           Assert.True(f.CmdSave.Enabled)
                           f.Close()
                       End Sub)
    End Sub

    ''' <summary>With Balance ticked, types the accounts of two lines (C001, then S001), then goes back to the
    ''' first line and types its branch, a branch of the test's own.</summary>
    Private Shared Sub BranchOfFirstLine(vou As TextBox, code As TextBox, balance As CheckBox, grid As DevExpress.XtraGrid.GridControl)
        ' T67 is made afresh before any line names it.
        Branch()
        vou.Select()
        TypeIn(code, "CASH")
        Click(balance)
        Dim g = Inner(grid)
        ' Both accounts go to RowCount - 1, so the second call lands on the row after C001 and
        ' S001 becomes the last line typed.
        Type(g, g.RowCount - 1, "AcCode", "C001")
        Type(g, g.RowCount - 1, "AcCode", "S001")
        Type(g, 0, "Branch", "T67")
    End Sub

    ''' <summary>Branch T67, made afresh, for the lines (a line's branch must differ from the header's HO).</summary>
    Private Shared Sub Branch()
        ' Deleting before inserting gives T67 the same values on every run, whatever an earlier
        ' run left in brmas.
        Exec("delete from brmas where br_cod='T67'",
             "insert into brmas (br_cod, br_nm, br_pl, br_bunit) values ('T67', 'T67 BRANCH', 'TOWN', 1)")
    End Sub

    ''' <summary>Ui.Run with a time limit, so that a screen which stops answering fails its test instead of the run.</summary>
    Private Shared Sub RunWithin(seconds As Integer, body As Action)
        ' The body runs on a pool thread through Task.Run. Wait returns False once the limit
        ' passes, and the assertion then fails with the given message.
        Assert.True(Threading.Tasks.Task.Run(Sub() Ui.Run(body)).Wait(TimeSpan.FromSeconds(seconds)), "the screen stopped answering")
    End Sub

    ''' <summary>Saves a voucher of two lines (C001 remarked FIRST, S001 remarked SECOND) at a branch of the
    ''' test's own, gives its second line a long remark in the ledger, and opens it again by its number.</summary>
    Private Shared Sub SaveTwoLines(vou As TextBox, code As TextBox, bc As TextBox, grid As DevExpress.XtraGrid.GridControl,
                                    amountField As String, save As Button, vtyp As String)
        Branch()
        vou.Select()
        ' The number is taken before the save. It is used both for the ledger update and for
        ' reopening the voucher.
        Dim vn = Val(vou.Text)
        TypeIn(code, "CASH")
        bc.Text = "HO"
        Dim g = Inner(grid)
        For Each line In {({"C001", "FIRST"}), ({"S001", "SECOND"})}
            Dim r = g.RowCount - 1
            Type(g, r, "AcCode", line(0))
            Type(g, r, "Branch", "T67")
            Type(g, r, amountField, "25")
            Type(g, r, "Remark", line(1))
        Next
        save.PerformClick()
        ' Only the S001 row of this voucher type and number gets LongRemark, so the C001 line
        ' keeps FIRST in the ledger.
        Exec("update ledger set le_rem='" & LongRemark & "' where le_vtyp='" & vtyp & "' and le_vn=" & vn & " and le_cod='S001'")
        ' Typing the number back reopens the saved voucher. The refresh and DoEvents let its lines
        ' load before the caller reads them.
        TypeIn(vou, vn.ToString())
        g.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>The remarks of the screen's lines, in the grid's order.</summary>
    Private Shared Function Remarks(f As Form) As String()
        ' The remarks are read from the DataTable held in the form's SpDt member, not from grid
        ' cells. The check therefore covers the data the screen keeps, whatever the column
        ' displays.
        Dim t = CType(Field(f, "SpDt"), DataTable)
        ' Rows with an empty AcCode are dropped, so a voucher of two lines gives exactly two
        ' remarks. Convert.ToString turns DBNull into an empty string, so a null code counts as
        ' empty too.
        Return t.Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r("AcCode")) <> "").Select(Function(r) Convert.ToString(r("Remark"))).ToArray()
    End Function
End Class
