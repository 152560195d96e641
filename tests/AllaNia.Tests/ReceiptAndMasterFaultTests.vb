Imports allaNia

''' <summary>Faults of the credit and debit notes and the cash collection, each entered through its
''' screen as Mainform (or the ledger's drill-down) opens it and read back from the ledger.</summary>
Public Class ReceiptAndMasterFaultTests
    ''' <summary>Enters a note for party with one line whose code is typed the way an autocomplete
    ''' entry gives it ("name|code"), saves it and returns the codes posted on its lines.</summary>
    Private Shared Function PostedCodes(vou As TextBox, code As TextBox, bc As TextBox, g As DataGridView, save As Button, vtyp As String, party As String) As String
        ' The voucher box is selected and the number read before leaving it, so the ledger query
        ' afterwards looks under the number the note was entered with.
        vou.Select()
        Dim vn = Val(vou.Text)
        Leave(vou)
        TypeIn(code, party)
        TypeIn(bc, "HO")
        ' The text carries the account name before the bar, so the save has to strip it and post
        ' only the code after the bar.
        Type(g, 0, "le_cod", "V9 NOTE LINE|V9NL")
        Type(g, 0, "le_amt", "40")
        save.PerformClick()
        ' The query reads the codes in posting order and trims their padding, and the callers
        ' expect the party's posting first and the line's second. The type of voucher to look
        ' under is passed in: "OD" for the debit note and "OC" for the credit note.
        Return String.Join(",", Q("select le_cod from ledger where le_vtyp='" & vtyp & "' and le_vn=" & vn & " order by le_sn").Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r(0)))))
    End Function

    ''' <summary>Enters a note for party with one line and a narration, clicks Save while the service
    ''' cannot be reached, and checks that the note is still on screen with Save on.</summary>
    Private Shared Sub StaysOnScreen(vou As TextBox, code As TextBox, bc As TextBox, g As DataGridView, nar As TextBox, save As Button, party As String)
        vou.Select()
        Leave(vou)
        TypeIn(code, party)
        TypeIn(bc, "HO")
        ' Here the bare code is typed, so the check below compares the grid with exactly what was
        ' entered.
        Type(g, 0, "le_cod", "V9NL")
        Type(g, 0, "le_amt", "40")
        nar.Text = "T75 NOTE"
        SaveUnreachable(save)
        ' The line code, the narration and the Save button are all checked, because a screen that
        ' cleared any of them would lose the user's entry after the failed save.
        Assert.Equal("V9NL", Trim(Convert.ToString(g.Rows(0).Cells("le_cod").Value)))
        Assert.Equal("T75 NOTE", nar.Text)
        Assert.True(save.Enabled)
    End Sub

    <Fact>
    Public Sub Debit_note_a_code_picked_with_its_name_is_posted_as_the_bare_code()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' The line's account has to exist before the note can post against it.
                   Account("V9NL", "V9 NOTE LINE", "PU")
                   Dim f = OpenFrom(Of DRNote)(m.DrNote)
                   Assert.Equal("S001,V9NL", PostedCodes(f.TxtVou, f.txtcode, f.txtBc, f.DgvVehicle, f.CmdSave, "OD", "S001"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Credit_note_a_code_picked_with_its_name_is_posted_as_the_bare_code()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V9NL", "V9 NOTE LINE", "PU")
                   Dim f = OpenFrom(Of CRNote)(m.Crnote)
                   Assert.Equal("C001,V9NL", PostedCodes(f.TxtVou, f.txtcode, f.txtBc, f.DgvVehicle, f.CmdSave, "OC", "C001"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_debit_note_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V9NL", "V9 NOTE LINE", "PU")
                   Dim f = OpenFrom(Of DRNote)(m.DrNote)
                   StaysOnScreen(f.TxtVou, f.txtcode, f.txtBc, f.DgvVehicle, f.TxtNar, f.CmdSave, "S001")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_credit_note_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V9NL", "V9 NOTE LINE", "PU")
                   Dim f = OpenFrom(Of CRNote)(m.Crnote)
                   StaysOnScreen(f.TxtVou, f.txtcode, f.txtBc, f.DgvVehicle, f.TxtNar, f.CmdSave, "C001")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Cash_collection_takes_a_new_receipt_under_the_next_free_number()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("V9CB", "V9 BILL PARTY", "SD")
                   ' This posting gives the party a ledger row before the stored collection is
                   ' added for it.
                   PostJv(m_Date, "V9 BILL", "V9CB", 500, 0, "CASH", 0, 500)
                   ' A stored collection, for the ledger's drill-down to open the screen with.
                   Dim h As New DataTable("Table"), d As New DataTable("Table")
                   For Each c In {"H_DT", "H_OBC", "H_BRCOD", "H_CUCOD", "H_RC", "H_CHENO", "H_CHDT", "H_AMT", "H_REP", "H_CDT", "H_FLG"}
                       h.Columns.Add(c, GetType(String))
                   Next
                   For Each c In {"C_SNO", "C_BNO", "C_BDT", "C_AMT", "C_DIS", "C_BC", "C_BRCOD", "C_COD", "C_DT"}
                       d.Columns.Add(c, GetType(String))
                   Next
                   ' The dates are written as text in year-month-day form, because every column
                   ' here is a string column.
                   Dim dt = Format(m_Date, "yyyy-MM-dd")
                   h.Rows.Add(dt, "", "HO", "V9CB", "", "", dt, 10, "", dt, "")
                   Dim hw As New IO.StringWriter, dw As New IO.StringWriter
                   h.WriteXml(hw) : d.WriteXml(dw)
                   ' "Call" is what lets a statement begin with New in Visual Basic, so the method
                   ' runs on an object that is never kept.
                   Call New ClassAcRctFn().Addcashrct(New ClassAcRct With {.CR_RCTNO = "", .HDET = hw.ToString(), .TDET = dw.ToString()}, 0, 0, "HO")
                   Dim l = OpenFrom(Of LedgerNew)(m.Ledger)
                   TypeIn(l.TxtCode, "V9CB")
                   l.txtBc.Text = "HO"
                   Leave(l.txtBc)
                   l.MskDtf.Value = New Date(2026, 4, 1)
                   l.MskDtt.Value = New Date(2027, 3, 31)
                   l.BtnOk.PerformClick()
                   ' The last row whose voucher type is "Ca" is focused. Last throws when there is
                   ' none, which fails the test at this point.
                   l.GridView1.FocusedRowHandle = Enumerable.Range(0, l.GridView1.DataRowCount).Last(Function(i) Convert.ToString(l.GridView1.GetRowCellValue(i, "s_vtyp")) = "Ca")
                   Inner(l.GridControl1).Focus()
                   ' Enter on the grid's inner control is the key the drill-down answers to.
                   Key(Inner(l.GridControl1), Keys.Enter)
                   ' The drill-down opens the screen apart from this code, so the test polls until
                   ' it is both open and visible.
                   Ui.Until(Function() Ui.Open(Of CashRctMST)() IsNot Nothing AndAlso Ui.Open(Of CashRctMST)().Visible)
                   Dim f = Ui.Open(Of CashRctMST)()
                   ' The test then waits until the stored collection's customer has loaded, so the
                   ' Clear below acts on a filled screen.
                   Ui.Until(Function() f.TxtCustCode.Text = "V9CB", 10)
                   f.BtnClear.PerformClick()
                   ' The number shown after Clear is the one the new receipt is expected to be
                   ' saved under.
                   Dim vn = Val(f.Txtvouno.Text)
                   Assert.False(Leave(f.Txtvouno), "the next free number keeps the focus")
                   TypeIn(f.TxtCustCode, "V9CB")
                   TypeIn(f.TxtAmt, "500")
                   ClickCell(Inner(f.GridControl1), 0, 0)
                   f.BtnSave.PerformClick()
                   ' Exactly one row with 500 for the party under that number shows the receipt
                   ' took the cleared screen's number. Landing on the stored collection's number
                   ' would not match this query.
                   Dim t = Q("select le_cod, le_amt from ledger where le_vtyp='Ca' and le_vn=" & vn & " and le_cod='V9CB'")
                   Assert.Equal(1, t.Rows.Count)
                   Assert.Equal(500.0, CDbl(t.Rows(0)("le_amt")))
                   f.Close()
                   l.Close()
               End Sub)
    End Sub
End Class
