Imports allaNia

''' <summary>The contra, payment and PDC out vouchers: what a user types stays on screen when the
''' voucher can't be saved.</summary>
Public Class ContraAndPaymentFaultTests
    ''' <summary>
    ''' A PDC out with one S001 line for 140 but no bank code must be refused with "Code Blank". The
    ''' line and the 140 total must stay on screen.
    ''' </summary>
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
                   ' DoEvents processes pending window messages before the message, the grid and
                   ' the total are checked.
                   Application.DoEvents()
                   Assert.Equal("Code Blank ! Cannot Save", Ui.LastMessage())
                   Assert.Equal("S001", f.KtFlex1.TextMatrix(1, 1).Trim())
                   Assert.Equal(140.0, Val(f.LblTotal.Text))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A contra from BANK1 with one CASH line for 220 is saved through SaveUnreachable. The typed
    ''' line, the narration and an enabled save button must all remain.
    ''' </summary>
    <Fact>
    Public Sub A_contra_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of ContraXgrid)(m.Contravoucher)
                   f.Txtvou.Focus()
                   f.TxtCode.Focus()
                   f.TxtCode.Text = "BANK1"
                   Dim g = Inner(f.GridControl2)
                   ' Each contra test types into row 0, the grid's first line, rather than the
                   ' last row that TypeLine uses.
                   Type(g, 0, "AcCode", "CASH")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "CrAmount", "220")
                   f.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(f.CmdSave)
                   Assert.Equal("CASH", Convert.ToString(f.GridView2.GetRowCellValue(0, "AcCode")))
                   Assert.Equal("T75 NARRATION", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' A contra for a new bank is saved, then reopened from that bank's ledger in the Contravou
    ''' screen and saved again through SaveUnreachable. The loaded line, the narration and an
    ''' enabled save must remain afterwards.
    ''' </summary>
    <Fact>
    Public Sub A_contra_opened_from_the_ledger_that_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("T75CB", "T75 CONTRA BANK", "BA")
                   Dim f = OpenFrom(Of ContraXgrid)(m.Contravoucher)
                   f.Txtvou.Focus()
                   Dim vn = Val(f.Txtvou.Text)
                   f.TxtCode.Focus()
                   f.TxtCode.Text = "T75CB"
                   Dim g = Inner(f.GridControl2)
                   Type(g, 0, "AcCode", "CASH")
                   Type(g, 0, "Branch", "HO")
                   Type(g, 0, "CrAmount", "220")
                   f.CmdSave.PerformClick()
                   f.Close()
                   DrillDown(m, "T75CB", "60")
                   ' The drill-down opens the screen with no handle returned, so the test waits
                   ' until a Contravou form exists and is visible.
                   Ui.Until(Function() Ui.Open(Of Contravou)() IsNot Nothing AndAlso Ui.Open(Of Contravou)().Visible)
                   Dim c = Ui.Open(Of Contravou)()
                   ' Under Xvfb the number box's own TAB is dropped, so the test leaves the box itself.
                   Ui.Until(Function() Val(c.Txtvou.Text) = vn, 10)
                   ' Leave is called only while the box still has the focus, so it never runs
                   ' twice for the box.
                   If c.Txtvou.Focused Then Leave(c.Txtvou)
                   ' The first line's account must have loaded before the narration is changed and
                   ' the save tried.
                   Ui.Until(Function() c.KtFlex1.get_TextMatrix(1, 1) = "CASH", 10)
                   c.TxtNar.Text = "T75 NARRATION"
                   SaveUnreachable(c.CmdSave)
                   Assert.Equal("CASH", c.KtFlex1.get_TextMatrix(1, 1).Trim())
                   Assert.Equal("T75 NARRATION", c.TxtNar.Text)
                   Assert.True(c.CmdSave.Enabled)
                   c.Close()
               End Sub)
    End Sub

    ''' <summary>Opens the ledger of code and presses Enter on its last line of voucher type vtyp.</summary>
    Private Shared Sub DrillDown(m As Mainform, code As String, vtyp As String)
        ' The range 1 Apr 2026 – 31 Mar 2027 covers the dates the tests post on, and BtnOk fills
        ' GridView1 for the code at HO.
        Dim f = OpenFrom(Of LedgerNew)(m.Ledger)
        TypeIn(f.TxtCode, code)
        f.txtBc.Text = "HO"
        Leave(f.txtBc)
        f.MskDtf.Value = New Date(2026, 4, 1)
        f.MskDtt.Value = New Date(2027, 3, 31)
        f.BtnOk.PerformClick()
        ' Last picks the final row of the given type, the most recent voucher of that type. It
        ' throws when the ledger shows none.
        Dim h = Enumerable.Range(0, f.GridView1.DataRowCount).Last(Function(i) Convert.ToString(f.GridView1.GetRowCellValue(i, "s_vtyp")) = vtyp)
        ' The data row index is used as the row handle to focus.
        f.GridView1.FocusedRowHandle = h
        Dim g = Inner(f.GridControl1)
        g.Focus()
        ' Enter goes to the inner grid through Key, as a user's keystroke on the focused row
        ' would.
        Key(g, Keys.Enter)
    End Sub
End Class
