Imports allaNia

''' <summary>Masters > Branch Master: a new branch typed after another one was viewed, and a save refused
''' for a blank name.</summary>
Public Class BranchJvAndPosFaultTests

    ''' <summary>
    ''' T69A is saved with bill print ticked and pay type index 1, then viewed again, and T69B is
    ''' typed over it. T69B must be stored with br_printbill 'N' and br_deftyp 0, so nothing ticked
    ''' or picked for the viewed branch may carry into the new one.
    ''' </summary>
    <Fact>
    Public Sub A_new_branch_typed_after_viewing_another_is_saved_with_its_own_bill_print_and_pay_type()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Try
                       ' Both codes are deleted first so that a row left by an earlier run is not
                       ' already there when the codes are typed.
                       Exec("delete from brmas where br_cod in ('T69A', 'T69B')")
                       Dim f = OpenFrom(Of Brmas)(m.Branch_Master)
                       Assert.False(TypeIn(f.txtcode, "T69A"))
                       f.txtname.Text = "T69 FIRST"
                       f.ChkBillPrint.Checked = True
                       f.CmbPaytype.SelectedIndex = 1
                       Assert.False(TypeIn(f.TxtBunit, "1"))
                       Click(f.Btnsave)
                       ' A ticked box is read back as 'Y'; the second branch, whose box the test
                       ' never ticks, is expected to read 'N'.
                       Assert.Equal("Y", Scalar("select br_printbill from brmas where br_cod = 'T69A'"))
                       ' T69A is viewed, then a new code is typed and the new branch saved.
                       Assert.False(TypeIn(f.txtcode, "T69A"))
                       ' The box showing ticked proves that T69A's values were loaded into the
                       ' form, so the T69B save really starts from another branch's state.
                       Assert.True(f.ChkBillPrint.Checked)
                       Assert.False(TypeIn(f.txtcode, "T69B"))
                       f.txtname.Text = "T69 SECOND"
                       Assert.False(TypeIn(f.TxtBunit, "1"))
                       Click(f.Btnsave)
                       Dim r = Rows("select br_printbill, br_deftyp from brmas where br_cod = 'T69B'")
                       Assert.Equal(1, r.Count)
                       ' Trim allows for a padded stored value, so the comparison is made against
                       ' the bare 'N'.
                       Assert.Equal("N", Trim(r(0)("br_printbill")))
                       ' The test expects 0 here, not the pay type index 1 that was chosen for
                       ' T69A.
                       Assert.Equal(0, CInt(r(0)("br_deftyp")))
                   Finally
                       ' The form is closed in Finally, so a failed assertion still leaves no form
                       ' open for the next test.
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A code, an address and a unit are typed but no name. The save must show the refusal, keep
    ''' the code and the address on screen, and write no brmas row.
    ''' </summary>
    <Fact>
    Public Sub A_branch_refused_for_a_blank_name_keeps_what_was_typed()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Try
                       Exec("delete from brmas where br_cod = 'T69C'")
                       Dim f = OpenFrom(Of Brmas)(m.Branch_Master)
                       Assert.False(TypeIn(f.txtcode, "T69C"))
                       f.txtaddress1.Text = "T69 ROAD"
                       Assert.False(TypeIn(f.TxtBunit, "1"))
                       ' The message count taken before the click lets the wait below end only on
                       ' a new message, so LastMessage cannot return one left over from earlier.
                       Dim before = Ui.Messages.Count
                       Click(f.Btnsave)
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Name Cannot be blank", Ui.LastMessage())
                       Assert.Equal("T69C", Trim(f.txtcode.Text))
                       Assert.Equal("T69 ROAD", Trim(f.txtaddress1.Text))
                       ' A Null scalar means the query found no T69C row, so the refused save
                       ' wrote nothing.
                       Assert.Null(Scalar("select br_cod from brmas where br_cod = 'T69C'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
