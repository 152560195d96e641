Imports allaNia

''' <summary>Faults of the credit and debit notes, each entered through its screen as Mainform
''' opens it and read back from the ledger.</summary>
Public Class ReceiptAndMasterFaultTests
    ''' <summary>Enters a note for party with one line whose code is typed the way an autocomplete
    ''' entry gives it ("name|code"), saves it and returns the codes posted on its lines.</summary>
    Private Shared Function PostedCodes(vou As TextBox, code As TextBox, bc As TextBox, g As DataGridView, save As Button, vtyp As String, party As String) As String
        vou.Select()
        Dim vn = Val(vou.Text)
        Leave(vou)
        TypeIn(code, party)
        TypeIn(bc, "HO")
        Type(g, 0, "le_cod", "V9 NOTE LINE|V9NL")
        Type(g, 0, "le_amt", "40")
        save.PerformClick()
        Return String.Join(",", Q("select le_cod from ledger where le_vtyp='" & vtyp & "' and le_vn=" & vn & " order by le_sn").Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r(0)))))
    End Function

    <Fact>
    Public Sub Debit_note_a_code_picked_with_its_name_is_posted_as_the_bare_code()
        Ui.Run(Sub()
                   Dim m = Admin()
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
End Class
