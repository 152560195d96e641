Imports allaNia

''' <summary>Screens that ended or locked the program, and entry that landed on the wrong line,
''' each run as a user does it. Codes start with X53 or X58.</summary>
Public Class ScreenLockTests
    ''' <summary>Picks the first row of the next search list to show, with Enter on the list.</summary>
    Private Shared Sub PickWhenShown()
        ' The timer's Tick runs on the UI message loop, so it can fire while the action that opens
        ' the search is still running. A tick with nothing to pick changes nothing and waits for
        ' the next one. The timer stops itself on the first tick that finds a pick, so it acts
        ' once.
        Dim pick As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler pick.Tick, Sub()
                                  Dim s = Ui.Open(Of Search_FrmNew)()
                                  ' The timer keeps going while the window is missing, hidden or
                                  ' has no rows yet. If no search window ever fills, the timer is
                                  ' never stopped.
                                  If s Is Nothing OrElse Not s.Visible OrElse s.DgvSearch.RowCount = 0 Then Return
                                  pick.Stop()
                                  ' Enter goes to the first DataGridView among GridControl1's
                                  ' child controls, and that grid is focused first. Key hands the
                                  ' message to that control's own pre-processing and window
                                  ' procedure, and Enter there picks the focused row.
                                  Dim v = s.GridControl1.Controls.OfType(Of DataGridView)().First()
                                  v.Focus()
                                  Key(v, Keys.Enter)
                              End Sub
        ' Callers start this before the typing that opens the search, since that typing may not
        ' return until the search window has closed.
        pick.Start()
    End Sub

    <Fact>
    Public Sub POS_takes_a_batch_with_F12_from_the_second_product_s_batch_list()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Steps.Account("X53SALES", "X53 SALES ACCOUNT", "SA")
                   ' Both products are seeded only when missing, so a rerun on the same database
                   ' reuses them. Each product gets two HO batches of 50 from the values list,
                   ' with rates 10 and 12.
                   For Each p In {"X53PA", "X53PB"}
                       If Scalar("select count(*) from promas where pm_cod = '" & p & "'") = "0" Then
                           Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_saaccod) values ('" & p & "', 'ITEM " & p & "', 1, 10, 10, 'X53SALES')",
                                "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp, st_dt) select pm_cod, pm_id, 'HO', 50, 5, r, r, now() from promas, (values (10), (12)) v(r) where pm_cod = '" & p & "'")
                       End If
                   Next
                   Dim f = OpenFrom(Of POSNEW)(m.POSBillingToolStripMenuItem)
                   ' The first product's batch is double-clicked in its list, the second's taken with F12.
                   TypeIn(f.TxtPc, "X53PA")
                   ' The double-click on row 1, column 0 of the batch list takes a batch for the
                   ' first product.
                   ClickCell(f.DgStock, 1, 0, twice:=True)
                   ' The batch panel has to hide after the double-click pick. The second product
                   ' code then has to bring it back before F12 is pressed in its grid.
                   Assert.False(f.FraStock.Visible)
                   TypeIn(f.TxtPc, "X53PB")
                   Assert.True(f.FraStock.Visible)
                   Key(f.DgStock, Keys.F12)
                   Assert.False(f.FraStock.Visible)
                   ' The expected net of 22 is 10 + 12, the two rates seeded on each product's
                   ' batches.
                   Assert.Equal(22.0, Val(f.Lblnet.Text))
                   ' CloseModalForms is on only around this CloseAll. The Finally turns it off
                   ' even if CloseAll throws, so no later test runs with it on.
                   Ui.CloseModalForms = True
                   Try
                       CloseAll()
                   Finally
                       Ui.CloseModalForms = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub F3_in_GRN_Entry_s_order_number_lists_the_supplier_s_open_orders_and_a_pick_loads_one()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' The product is inserted only when missing, but every run adds a new LPO
                   ' header for S001 with flag 'A'. Its voucher and order number are one past the
                   ' highest voucher. One line of 6 at rate 4 goes on that newest voucher.
                   Exec("insert into promas (pm_cod, pm_nm, pm_un) select 'X53PO', 'ITEM X53PO', 1 where not exists (select 1 from promas where pm_cod = 'X53PO')",
                        "insert into lpohead (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_flg, bi_no) select coalesce(max(bi_vno), 0) + 1, 'HO', now(), 'S001', 'A', (coalesce(max(bi_vno), 0) + 1)::text from lpohead",
                        "insert into lpodet (bi_vno, bi_sno, bi_pmcod, bi_qty, bi_frq, bi_rt, bi_rqty) select max(bi_vno), 1, 'X53PO', 6, 0, 4, 0 from lpohead")
                   ' The order number is read newest voucher first, matching the header just
                   ' inserted. Scalar trims it, so it compares equal to the trimmed OrderNo cell.
                   Dim no = Scalar("select bi_no from lpohead where bi_sucod = 'S001' order by bi_vno desc limit 1")
                   Dim f = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
                   TypeIn(f.txtSupCode, "S001")
                   ' The order box takes the focus first so F3 arrives in the focused box, as a
                   ' user's key would.
                   f.TxtOrdno.Select()
                   Key(f.TxtOrdno, Keys.F3)
                   ' First throws if the seeded order is not in the list, so the test fails here
                   ' rather than at a later assert.
                   Dim r = f.DgvOrd.Rows.Cast(Of DataGridViewRow)().First(Function(x) Trim(RnullS(x.Cells("OrderNo").Value)) = no)
                   ClickCell(f.DgvOrd, r.Index, 0, twice:=True)
                   ' The enabled FraAc panel and the order number in the box show together that
                   ' the double-click pick was taken.
                   Assert.True(f.FraAc.Enabled)
                   Assert.Equal(no, f.TxtOrdno.Text.Trim())
                   ' Leaving the box for the LPO panel loads the order's lines.
                   Click(f.BtnReorder)
                   Assert.Equal("X53PO", Trim(RnullS(f.DgvLpo1.Rows(0).Cells("Code").Value)))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_reopened_loyalty_type_keeps_a_changed_percent_and_a_line_added()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of LoyaltyType)(m.LoyaltyTypesToolStripMenuItem)
                       ' The code box is left empty before the name and first line are typed. The
                       ' saved id is then read back as the highest lt_id for this name, so types
                       ' of the same name left by earlier runs don't matter.
                       TypeIn(f.TxtCode, "")
                       TypeIn(f.Txtname, "X53 TYPE")
                       TypeCell(f.DgvDet, 0, "LD_GPCOD", "X53G1")
                       TypeCell(f.DgvDet, 0, "LD_PER", "10")
                       Click(f.CmdSave)
                       Dim id = Scalar("select max(lt_id) from loyaltytype where lt_nm = 'X53 TYPE'")
                       ' Typing the id back in reloads the saved type. Row 0's percent then goes
                       ' from 10 to 15, and a second line, X53G2 at 7, is added.
                       TypeIn(f.TxtCode, id)
                       TypeCell(f.DgvDet, 0, "LD_PER", "15")
                       TypeCell(f.DgvDet, 1, "LD_GPCOD", "X53G2")
                       TypeCell(f.DgvDet, 1, "LD_PER", "7")
                       Key(f.DgvDet, Keys.Tab)
                       Click(f.CmdSave)
                       ' The type is loaded a third time, so the asserts check what Save wrote
                       ' rather than what the grid still held.
                       TypeIn(f.TxtCode, id)
                       Assert.Equal(15.0, Val(f.DgvDet.Rows(0).Cells("LD_PER").Value))
                       Assert.Equal("X53G2", Trim(RnullS(f.DgvDet.Rows(1).Cells("LD_GPCOD").Value)))
                       Assert.Equal(7.0, Val(f.DgvDet.Rows(1).Cells("LD_PER").Value))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_debit_note_s_code_picked_through_the_search_on_line_2_takes_its_amount_on_line_2()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Steps.Account("X53PU", "X53 PURCHASES", "PU")
                   Steps.Account("X53PV", "X53 ZEBRA PURCHASES", "PU")
                   Dim f = OpenFrom(Of DRNote)(m.DrNote)
                   ' The voucher box is selected and left before the party and branch are typed,
                   ' taking the screen through its voucher-box step first.
                   f.TxtVou.Select()
                   Leave(f.TxtVou)
                   TypeIn(f.txtcode, "S001")
                   TypeIn(f.txtBc, "HO")
                   Dim g = f.DgvVehicle
                   GridTyping.Type(g, 0, "le_cod", "X53PU")
                   GridTyping.Type(g, 0, "le_amt", "65")
                   ' Line 2: a part of the name, Enter, and the account picked from the search list.
                   PickWhenShown()
                   GridTyping.Type(g, 1, "le_cod", "X53 ZEB")
                   ' This waits, with the limit 20 given to Ui.Until, until no search window is
                   ' open.
                   Ui.Until(Function() Ui.Open(Of Search_FrmNew)() Is Nothing, 20)
                   ' The program's own Enter after the pick is lost without a window manager: the user presses it.
                   If g.IsCurrentCellInEditMode Then Key(g.EditingControl, Keys.Enter)
                   Application.DoEvents()
                   Assert.Equal("X53PV", Trim(RnullS(g.Rows(1).Cells("le_cod").Value)))
                   ' After the pick, the current cell must be le_amt on the same row 1, not a cell
                   ' on another line.
                   Assert.Equal(1, g.CurrentCell.RowIndex)
                   Assert.Equal("le_amt", g.Columns(g.CurrentCell.ColumnIndex).Name)
                   CloseAll()
               End Sub)
    End Sub

    ''' <summary>Branch Transfer's party box: a branch picked from its search becomes the branch's account, and
    ''' leaving the box again keeps it (Mono checked it once more as a branch code and the search came back without end).</summary>
    <Fact>
    Public Sub A_branch_picked_in_Branch_Transfer_s_search_is_kept_when_the_party_box_is_left_again()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' The branch is made through Branch Master only when missing. Each asserted
                   ' False from TypeIn means the box let the focus go.
                   If Scalar("select count(*) from brmas where br_cod = 'X53B'") = "0" Then
                       Dim bm = OpenFrom(Of Brmas)(m.Branch_Master)
                       Assert.False(TypeIn(bm.txtcode, "X53B"))
                       bm.txtname.Text = "AAA X53 BRANCH"
                       bm.txtprefx.Text = "X"
                       Assert.False(TypeIn(bm.TxtBunit, "1"))
                       Click(bm.Btnsave)
                       bm.Close()
                   End If
                   ' The branch's account code is read from brmas. It is the value the party box
                   ' has to hold after the pick.
                   Dim ac = Scalar("select br_accod from brmas where br_cod = 'X53B'")
                   Dim b = OpenFrom(Of Billing)(m.BranchTransfer)
                   ' The Text is set directly, so no leave or validation runs for TxtRc.
                   b.TxtRc.Text = "R01"
                   PickWhenShown()
                   ' The picker takes the first row of the search. The account checked afterwards
                   ' is therefore the one listed first for "AAA X53".
                   TypeIn(b.TxtCrCode, "AAA X53")
                   Ui.Until(Function() Ui.Open(Of Search_FrmNew)() Is Nothing, 20)
                   ' The box is left once the search has closed, and it must then show the
                   ' branch's account code.
                   Leave(b.TxtCrCode)
                   Assert.Equal(ac, Trim(b.TxtCrCode.Text))
                   ' Leaving a second time must let the focus go, open no search window and keep
                   ' the same code.
                   Assert.False(Leave(b.TxtCrCode))
                   Assert.Null(Ui.Open(Of Search_FrmNew)())
                   Assert.Equal(ac, Trim(b.TxtCrCode.Text))
                   CloseAll()
               End Sub)
    End Sub

    ''' <summary>Leaves box with a wrong value twice, as Mono validates it again whenever the window is activated (under a
    ''' window manager, each time the message closes): the message shows once and the box keeps the focus; then the
    ''' right value (when given) is taken and the wrong one, typed again, is told once more; and the screen's
    ''' exit button closes it.</summary>
    Private Shared Sub RefusedOnce(box As Control, wrong As String, message As String, right As String, exitButton As Control)
        ' The message count is taken first, so each later check counts only messages raised by
        ' this box.
        Dim n = Ui.Messages.Count
        ' True means the box kept the focus because its check refused the value. The refusal's
        ' message must be the latest one.
        Assert.True(TypeIn(box, wrong))
        Assert.Equal(message, Ui.LastMessage())
        ' Leaving again is still refused, but the count must rise by exactly one. The message must
        ' not come back on a second validation.
        Assert.True(Leave(box))
        Assert.Equal(n + 1, Ui.Messages.Count)
        ' When right is Nothing, only the single refusal and the exit are checked.
        If right IsNot Nothing Then
            ' The right value must let the focus go. Retyping the wrong value is then refused
            ' again, with exactly one more message, for n + 2 in all.
            Assert.False(TypeIn(box, right))
            Assert.True(TypeIn(box, wrong))
            Assert.True(Leave(box))
            Assert.Equal(n + 2, Ui.Messages.Count)
        End If
        ' The form is captured before Exit, because the check after the click is that the form
        ' itself has been disposed.
        Dim f = box.FindForm()
        Click(exitButton)
        Assert.True(f.IsDisposed)
    End Sub

    ''' <summary>A wrong number in Bill Cancel, Transfer Cancel and GRN Cancel came back after every OK.</summary>
    <Fact>
    Public Sub A_wrong_number_in_Bill_Transfer_and_GRN_Cancel_is_told_once_and_Exit_leaves()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim b = OpenFrom(Of Billcancel)(m.BillCancelToolStripMenuItem)
                   ' No right value is passed on any of the three cancel screens, so each checks
                   ' one refusal and then the exit.
                   RefusedOnce(b.TxtBillno, "X58", "Bill not found", Nothing, b.btnexit)
                   Dim t = OpenFrom(Of Tfrcancel)(m.TransferCancelToolStripMenuItem)
                   RefusedOnce(t.TxtBillno, "X58", "Transfer not found", Nothing, t.btnexit)
                   Dim g = OpenFrom(Of GRNCancel)(m.GrnCancel)
                   RefusedOnce(g.TxtGrn, "58058", "Invalid Grn No.", Nothing, g.BtnClose)
               End Sub)
    End Sub

    ''' <summary>The other lookups that showed their message inside Validating; the branch boxes typed into by
    ''' a user tied to no branch (X58ALL, with ADMIN's rights and password).</summary>
    <Fact>
    Public Sub A_wrong_bill_branch_or_product_code_is_told_once_and_can_be_corrected_or_left()
        Ui.Run(Sub()
                   ' The login screen is opened and closed before the user row is inserted and the
                   ' login runs.
                   Ui.OpenLogin().Close()
                   ' The insert copies ADMIN's stored password, so X58ALL logs in with the same
                   ' password as ADMIN. The empty usr_sbrcode ties it to no branch, and the
                   ' not-exists guard adds the user only once.
                   Exec("insert into tbluser (usr_scode, usr_susername, usr_spassword, usr_typ, usr_sbrcode, usr_backdays, usr_editrate, usr_editvoucher, usr_showcost) select '58', 'X58ALL', usr_spassword, 0, '', 0, 1, 1, 1 from tbluser where usr_susername = 'ADMIN' and not exists (select 1 from tbluser where usr_susername = 'X58ALL')")
                   Dim m = Ui.Login("X58ALL", "admin")
                   ' X62P (pm_inv 0) and X62C (pm_inv 2) are seeded only when missing. They are
                   ' the right values for the product boxes and the combo box.
                   Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_inv) select c, 'ITEM ' || c, 1, i from (values ('X62P', 0), ('X62C', 2)) v(c, i) where not exists (select 1 from promas where pm_cod = c)")
                   Dim bc = OpenFrom(Of Billcopy)(m.BillCopyToolStripMenuItem)
                   RefusedOnce(bc.TxtBillno, "X58", "Bill not found", Nothing, bc.btnexit)
                   Dim tc = OpenFrom(Of Tfrcopy)(m.TransferCopyToolStripMenuItem)
                   RefusedOnce(tc.TxtBillno, "X58", "Transfer not found", Nothing, tc.btnexit)
                   Dim i = OpenFrom(Of IndentDeletion)(m.IndentDel)
                   ' Each branch box is refused X58 and must then accept HO.
                   RefusedOnce(i.txtBranch, "X58", "Invalid Branch", "HO", i.BtnClose)
                   Dim l = OpenFrom(Of LPODeletion)(m.PendingOrderDeletionToolStripMenuItem)
                   RefusedOnce(l.txtBranch, "X58", "Invalid Branch", "HO", l.BtnClose)
                   Dim mi = OpenFrom(Of Minus)(m.MinusAdjustmentToolStripMenuItem)
                   RefusedOnce(mi.txtBranch, "X58", "Invalid Branch", "HO", mi.BtnClose)
                   Dim s = OpenFrom(Of StockEntry)(m.PDTConversionToolStripMenuItem)
                   RefusedOnce(s.txtBranch, "X58", "Invalid Branch", "HO", s.BtnClose)
                   Dim tr = OpenFrom(Of Tracking)(m.PurchaseApprovalToolStripMenuItem)
                   RefusedOnce(tr.txtBranch, "X58", "Invalid Branch", "HO", tr.BtnClose)
                   Dim g = OpenFrom(Of GRNCancel)(m.GrnCancel)
                   RefusedOnce(g.txtBranch, "X58", "Invalid Branch", "HO", g.BtnClose)
                   Dim p = OpenFrom(Of PackChange)(m.PackChangeToolStripMenuItem)
                   RefusedOnce(p.txtBranch, "X58", "Invalid Branch", "HO", p.BtnClose)
                   ' PackChange is opened again because the previous RefusedOnce closed it with
                   ' its close button.
                   p = OpenFrom(Of PackChange)(m.PackChangeToolStripMenuItem)
                   RefusedOnce(p.TxtPc, "X58NONE", "Invalid Product", "X62P", p.BtnClose)
                   Dim gs = OpenFrom(Of GlobalStock)(m.FirmwiseStock)
                   RefusedOnce(gs.TxtPc, "X58NONE", "Invalid Product", "X62P", gs.BtnClose)
                   Dim c = OpenFrom(Of CombopackNew)(m.ComboPackEntryToolStripMenuItem)
                   ' X62C, seeded with pm_inv 2, is the code this screen must accept, while
                   ' X58NONE must draw "Not a Combo Item".
                   RefusedOnce(c.TxtCode, "X58NONE", "Not a Combo Item", "X62C", c.BtnClose)
               End Sub)
    End Sub
End Class
