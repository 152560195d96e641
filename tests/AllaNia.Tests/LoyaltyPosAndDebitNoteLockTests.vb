Imports allaNia

''' <summary>Screens that ended the program or showed nothing, each run as a user does it.
''' Codes start with X58.</summary>
Public Class LoyaltyPosAndDebitNoteLockTests
    <Fact>
    Public Sub A_loyalty_types_line_typed_after_a_header_click_is_tabbed_out_of_and_saved()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of LoyaltyType)(m.LoyaltyTypesToolStripMenuItem)
                       TypeIn(f.TxtCode, "")
                       TypeIn(f.Txtname, "X58 TYPE")
                       Dim g = f.DgvDet
                       ' Column 0's header is clicked first, at row -1, before the first cell is
                       ' entered. The line typed after that click is what this test checks.
                       ClickCell(g, -1, 0)
                       ' Group, Category left blank and Disc %, each left with Tab from its editor.
                       ClickCell(g, 0, 0)
                       ' BeginEdit(True) selects the editor's text, so setting Text replaces it.
                       ' Tab then leaves the editor, and the next pass edits the following cell.
                       For Each t In {"X58G", "", "5"}
                           g.BeginEdit(True)
                           g.EditingControl.Text = t
                           Key(g.EditingControl, Keys.Tab)
                       Next
                       Click(f.CmdSave)
                       ' The type is reopened by the highest lt_id with that name, so a type of
                       ' the same name left by an earlier run is not picked up.
                       TypeIn(f.TxtCode, Scalar("select max(lt_id) from loyaltytype where lt_nm = 'X58 TYPE'"))
                       Assert.Equal("X58G", Trim(RnullS(g.Rows(0).Cells("LD_GPCOD").Value)))
                       Assert.Equal(5.0, Val(g.Rows(0).Cells("LD_PER").Value))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub POS_s_Copy_shows_the_copy_panel_and_its_Ok_takes_the_saved_bill()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Steps.Account("X58SALES", "X58 SALES ACCOUNT", "SA")
                   Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_saaccod) select 'X58P', 'ITEM X58P', 1, 15, 15, 'X58SALES' where not exists (select 1 from promas where pm_cod = 'X58P')",
                        "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select pm_cod, pm_id, 'HO', 50, 5, 15, 15 from promas where pm_cod = 'X58P' and not exists (select 1 from stomas where st_cod = 'X58P')")
                   Dim p = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   ' CloseModalForms stays true while the save and the copy open their windows. It
                   ' is put back in Finally so other tests see it false.
                   Ui.CloseModalForms = True
                   Try
                       p.TxtRc.Text = "R01"
                       TypeIn(p.TxtPc, "X58P")
                       Click(p.BtnPayCash)
                       p.TxtCashPaid2.Text = "15"
                       ' The save prints the bill (View_Bill); the customer's name asked first is left blank.
                       Click(p.BtnCashOk2)
                       ' The highest sh_id with an X58P line is the bill just saved.
                       Dim no = Scalar("select h.sh_no from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'X58P' order by h.sh_id desc")
                       Click(p.BtnCopy)
                       Assert.True(p.GrpCopy.Visible)
                       ' The copy panel must offer that bill's number.
                       Assert.Equal(no, Trim(p.TxtCno.Text))
                       ' Ok looks the bill up as its number is left, prints its copy and goes back to the entry panel.
                       Click(p.BtnCopyOk)
                       ' 15 is one unit at pm_srt 15, the amount paid in cash.
                       Assert.Equal(15.0, Val(p.LblCopyAmt.Text))
                       Assert.False(p.GrpCopy.Visible)
                       ' After Ok the copy panel is hidden and the entry panel is shown again.
                       Assert.True(p.PnlSub.Visible)
                       CloseAll()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_debit_note_s_lone_dot_code_goes_to_the_narration_and_is_not_saved_as_a_line()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Steps.Account("X58PU", "X58 PURCHASES", "PU")
                   Steps.Account("X58PV", "X58 PURCHASES 2", "PU")
                   Dim f = OpenFrom(Of DRNote)(m.DrNote)
                   f.TxtVou.Select()
                   ' The number is read before leaving the box and is used later to count this
                   ' voucher's ledger lines.
                   Dim vn = Val(f.TxtVou.Text)
                   Leave(f.TxtVou)
                   TypeIn(f.txtcode, "S001")
                   TypeIn(f.txtBc, "HO")
                   Dim g = f.DgvVehicle
                   GridTyping.Type(g, 0, "le_cod", "X58PU")
                   GridTyping.Type(g, 0, "le_amt", "40")
                   GridTyping.Type(g, 1, "le_cod", "X58PV")
                   GridTyping.Type(g, 1, "le_amt", "25")
                   ' A lone dot typed as row 2's code must move focus to the narration.
                   GridTyping.Type(g, 2, "le_cod", ".")
                   Assert.Same(f.TxtNar, f.ActiveControl)
                   TypeIn(f.TxtNar, "X58 NOTE")
                   Click(f.CmdSave)
                   ' Rows with le_sn > 0 must number 2, one each for X58PU 40 and X58PV 25. A row
                   ' saved for the dot would make the count 3.
                   Assert.Equal("2", Scalar("select count(*) from ledger where le_vtyp = 'OD' and le_vn = " & vn & " and le_sn > 0"))
                   CloseAll()
               End Sub)
    End Sub
End Class
