Imports allaNia

''' <summary>Faults of Purchase Return and of the sales voucher. Codes start with H3 so no other
''' test meets them.</summary>
Public Class PurchaseReturnAndVoucherFaultTests
    ''' <summary>
    ''' H3P1 is stored with pm_un 1 and pm_uom PCS, so row 1 of the return grid is expected to show
    ''' PCS in column 4 where an item with packs would show a pack name.
    ''' </summary>
    <Fact>
    Public Sub A_purchase_return_line_of_an_item_without_packs_shows_its_unit_name()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = ReturnLine(m)
                   Assert.Equal("PCS", f.KtFlex1.get_TextMatrix(1, 4))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_sales_voucher_the_service_fails_to_save_stays_on_screen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Account("H3SA", "H3 SALES", "SA")
                   Dim f = OpenFrom(Of Salesvoucher)(m.Sales_Voucher)
                   f.Txtvou.Select()
                   Cell(f.KtFlex1, 1, 1, "C001")
                   Cell(f.KtFlex1, 1, 5, "75")
                   Cell(f.KtFlex1, 2, 1, "H3SA")
                   Cell(f.KtFlex1, 2, 6, "75")
                   f.TxtNar.Text = "H3 SALE"
                   ' The service cannot be reached while saving.
                   f.DbService1.Url = "http://127.0.0.1:9/"
                   ' The unreachable URL is set on this form's own client just before the click,
                   ' so only this save call fails; the asserts then require the typed grid, the
                   ' narration and an enabled Save button to survive the failure.
                   f.CmdSave.PerformClick()
                   Assert.Equal("C001", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal("H3 SALE", f.TxtNar.Text)
                   Assert.True(f.CmdSave.Enabled)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_debit_note_typed_before_the_branch_box_is_the_one_cancelled()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = PostedReturn(m)
                   ' The newest return of H3SUP by rh_id is the one PostedReturn just wrote; an
                   ' empty number means the post failed, so the collected messages become the
                   ' failure text.
                   Dim no = Scalar("select rh_no from prethead where rh_sup = 'H3SUP' order by rh_id desc")
                   Assert.False(String.IsNullOrEmpty(no), String.Join(" | ", Ui.Messages))
                   f.BtnCancel.PerformClick()
                   f.TxtLno.Text = no
                   ' The note number goes in before focus moves to the branch box, the order this
                   ' test checks; the assert below looks the note up under branch HO.
                   f.Txtcancbrcod.Focus()
                   ' Yes answers the confirmation the cancel asks for; Finally resets it so a
                   ' failing click cannot leave later steps answering yes.
                   Ui.AnswerYes = True
                   Try
                       Click(f.BtnCancelOk)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.Equal("C", Scalar("select rh_flg from prethead where rh_no = '" & no & "' and rh_brcod = 'HO'"))
                   CloseAll()
               End Sub)
    End Sub

    ''' <summary>Purchase Return opened from its menu for supplier H3SUP, with a line of 2 of its soap
    ''' H3P1 (unit name PCS, no other packs).</summary>
    Private Shared Function ReturnLine(m As Mainform) As PurchaseReturn
        Account("H3SUP", "H3 SUPPLIER", "SC")
        Account("H3PUR", "H3 PURCHASE", "PU")
        ' The not exists guards let the script run again without duplicating the product or its
        ' stock; the stock row holds 20 of H3P1 at HO from H3SUP, enough for a return of 2.
        Exec("update acmas set ac_typ = 1 where ac_cod = 'H3SUP'",
             "insert into promas (pm_cod, pm_nm, pm_un, pm_uom, pm_prt, pm_srt, pm_puaccod) select 'H3P1', 'H3 SOAP', 1, 'PCS', 8, 10, 'H3PUR' where not exists (select 1 from promas where pm_cod = 'H3P1')",
             "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_nrt, st_sup, st_rn) select 'H3P1', pm_id, 'HO', 20, 8, 8, 'H3SUP', 'H3-R' from promas where pm_cod = 'H3P1' and not exists (select 1 from stomas where st_cod = 'H3P1')")
        Dim f = OpenFrom(Of PurchaseReturn)(m.PurchaseReturnToolStripMenuItem)
        TypeIn(f.txtSupCode, "H3SUP")
        ' Column 1 takes the item code and column 3 the quantity.
        Cell(f.KtFlex1, 1, 1, "H3P1")
        Cell(f.KtFlex1, 1, 3, "2")
        Return f
    End Function

    ''' <summary>That line's batch picked and the return posted, its debit note's viewer closed; the
    ''' screen stays open.</summary>
    Private Shared Function PostedReturn(m As Mainform) As PurchaseReturn
        Dim f = ReturnLine(m)
        ' Selecting the ST_BN cell of the first stock row and pressing Return picks that batch for
        ' the line.
        f.DgStock.CurrentCell = f.DgStock.Rows(0).Cells("ST_BN")
        Key(f.DgStock, Keys.Return)
        Ui.AnswerYes = True
        Try
            f.BtnUpdate.PerformClick()
        Finally
            Ui.AnswerYes = False
        End Try
        ' Posting opens the debit note in a Rpt_Viewer; waiting for it before closing keeps it
        ' from staying open over the later steps.
        Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
        Ui.Open(Of Rpt_Viewer)().Close()
        Return f
    End Function
End Class
