Imports allaNia

''' <summary>The product masters through the screens Mainform opens, logged in as ADMIN.</summary>
Public Class ProductTests
    ''' <summary>Runs a statement of literal values made by the test through the program's client.</summary>
    Private Shared Sub Exec(sql As String, Optional cons As String = Nothing)
        ' A new client for m_URL is made on each call; the statement runs on cons when one is
        ' given and on m_Constring otherwise, and the SQL is the failure message.
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Assert.True(Srv.fbUPDAquery(If(cons, m_Constring), sql, "QUERY_USER", "QUERY_PASSWORD"), sql)
    End Sub

    ''' <summary>Types text into a grid cell as a user does: a click on the cell, the text in its editor, Tab.</summary>
    Private Shared Sub TypeAt(g As DataGridView, row As Integer, col As String, text As String)
        ' The cell must be editable. The click makes it current, BeginEdit(True) opens its editor
        ' with the text selected so the assignment replaces it, and Tab ends the edit the way a
        ' keyboard user commits a value. If no edit starts, EditingControl is Nothing and the next
        ' line throws.
        ClickCell(g, row, g.Columns(col).Index)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        Key(g.EditingControl, Keys.Tab)
    End Sub

    ''' <summary>
    ''' A company is saved, then a product naming it is inserted straight into the table; deleting
    ''' the company must be refused with m_MsgCannotDelete, and its row must be kept.
    ''' </summary>
    <Fact>
    Public Sub A_company_is_saved_and_kept_while_a_product_names_it()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of CompanyMaster)(m.CompanyMasterToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "T15CO"))
                       f.Txtname.Text = "T15 BRAND"
                       f.CmdSave.PerformClick()
                       Assert.Equal("T15 BRAND", Scalar("select cm_nm from commas where cm_cod = 'T15CO'"))
                       Exec("insert into promas (pm_cod, pm_nm, pm_cc) values ('T15P0', 'T15 BRANDED ITEM', 'T15CO')")
                       ' AnswerYes answers the delete confirmation with Yes, so the refusal comes
                       ' from the product that names the company, not from the question.
                       Ui.AnswerYes = True
                       TypeIn(f.TxtCode, "T15CO")
                       f.CmdDelete.PerformClick()
                       Assert.Equal(m_MsgCannotDelete, Ui.LastMessage())
                       Assert.Equal(1, Rows("select cm_cod from commas where cm_cod = 'T15CO'").Count)
                   Finally
                       ' Resetting the answer and removing the product in Finally keeps other
                       ' tests on the default answer and lets a later run insert T15P0 again.
                       Ui.AnswerYes = False
                       Exec("delete from promas where pm_cod = 'T15P0'")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' An empty code is held first; a name of one space must count as blank, so nothing is stored
    ''' under T15CX.
    ''' </summary>
    <Fact>
    Public Sub A_company_without_a_name_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of CompanyMaster)(m.CompanyMasterToolStripMenuItem)
                       Assert.True(TypeIn(f.TxtCode, ""))
                       TypeIn(f.TxtCode, "T15CX")
                       f.Txtname.Text = " "
                       Dim before = Ui.Messages.Count
                       f.CmdSave.PerformClick()
                       ' The count taken before the click is waited on, so LastMessage is read
                       ' only once a new message has been shown.
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Name Cannot be blank", Ui.LastMessage())
                       Assert.Equal(0, Rows("select cm_cod from commas where cm_cod = 'T15CX'").Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The group master stores the typed code and name in genmas.
    ''' </summary>
    <Fact>
    Public Sub A_product_group_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProductGroupMaster)(m.GroupMasterToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "T15GE"))
                       f.Txtname.Text = "T15 GROUP"
                       f.CmdSave.PerformClick()
                       Assert.Equal("T15 GROUP", Scalar("select ge_nm from genmas where ge_cod = 'T15GE'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The sub group master stores them the same way in sgroup.
    ''' </summary>
    <Fact>
    Public Sub A_product_sub_group_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProductGroupSubMaster)(m.SubGroupMasterToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "T15SG"))
                       f.Txtname.Text = "T15 SUB GROUP"
                       f.CmdSave.PerformClick()
                       Assert.Equal("T15 SUB GROUP", Scalar("select sg_nm from sgroup where sg_cod = 'T15SG'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The barcode typed in row 0 of the pack grid is saved in subcatbarcode and tied to the sub
    ''' category by its id, which the join follows.
    ''' </summary>
    <Fact>
    Public Sub A_sub_category_is_saved_with_its_barcodes()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProductSubCat)(m.SubCategoryMasterToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "T15SC"))
                       f.txtname.Text = "T15 SUB CATEGORY"
                       TypeAt(f.DgvPack, 0, "Barcode", "T15SCBAR1")
                       f.Btnsave.PerformClick()
                       Assert.Equal("T15 SUB CATEGORY", Scalar("select sc_nm from subcat where sc_cod = 'T15SC'"))
                       Assert.Equal("T15SCBAR1", Scalar("select bs_barcode from subcatbarcode join subcat on sc_id = bs_scid where sc_cod = 'T15SC'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Typing a sales account code fills the label with that account's name before the save; the
    ''' rate is stored in one row, found by its percentage, with the description and the account
    ''' code.
    ''' </summary>
    <Fact>
    Public Sub A_tax_is_saved_by_its_percentage()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of PtaxMaster)(m.TaxFileToolStripMenuItem)
                       Assert.False(TypeIn(f.txtTaxPercentage, "15.5"))
                       f.txtDesc.Text = "T15 TAX"
                       TypeIn(f.txtSalesCode, "C001")
                       Assert.Equal("ALPHA STORES", Trim(f.lblSales.Text))
                       f.cmdSave.PerformClick()
                       Dim r = Rows("select tx_nm, tx_sacod from ptxmas where tx_per = 15.5")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T15 TAX", Trim(r(0)("tx_nm")))
                       Assert.Equal("C001", Trim(r(0)("tx_sacod")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_product_is_saved_and_its_barcode_typed_as_the_code_loads_it()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       ' These three inserts have no not-exists guard, so T15PC, T15PG and T15PS
                       ' must be absent when the test starts.
                       Exec("insert into commas (cm_cod, cm_nm) values ('T15PC', 'T15 MAKER')")
                       Exec("insert into genmas (ge_cod, ge_nm) values ('T15PG', 'T15 PRODUCT GROUP')")
                       Exec("insert into sgroup (sg_cod, sg_nm) values ('T15PS', 'T15 PRODUCT SUB GROUP')")
                       Dim f = OpenFrom(Of ProctMaster)(m.ProductMasterToolStripMenuItem)
                       ' The product form opens with a code already filled in; it is kept and
                       ' later compared with the saved row.
                       Dim code = Trim(f.TxtCode.Text)
                       Assert.NotEqual("", code)
                       Assert.False(Leave(f.TxtCode))
                       f.TxtName.Text = "T15 WIDGET"
                       Assert.False(TypeIn(f.TxtCompany, "T15PC"))
                       Assert.False(TypeIn(f.Txtgeneric, "T15PG"))
                       Assert.False(TypeIn(f.Txtcategory, "T15PS"))
                       ' Of the four account boxes, the first two take C001 and the other two take
                       ' S001, and each must be accepted.
                       For Each b In {f.txtSalesCode, f.TxtSraccod, f.TxtPuaccod, f.TxtPpraccod}
                           Assert.False(TypeIn(b, If(b Is f.txtSalesCode OrElse b Is f.TxtSraccod, "C001", "S001")), b.Name)
                       Next
                       f.Txtsrt.Text = "25.5"
                       ' The barcode is saved in pm_barcode and the saved row is found by it, so
                       ' the asserts also show that the barcode and the code are stored apart.
                       Assert.False(TypeIn(f.Txtbarcode, "T15BAR001"))
                       f.BtnSave.PerformClick()
                       Dim r = Rows("select pm_cod, pm_nm, pm_cc, pm_ig, pm_sg, pm_srt, pm_barcode from promas where pm_barcode = 'T15BAR001'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal(code, Trim(r(0)("pm_cod")))
                       Assert.Equal("T15 WIDGET", Trim(r(0)("pm_nm")))
                       Assert.Equal("T15PC", Trim(r(0)("pm_cc")))
                       Assert.Equal("T15PG", Trim(r(0)("pm_ig")))
                       Assert.Equal("T15PS", Trim(r(0)("pm_sg")))
                       Assert.Equal(25.5, CDbl(r(0)("pm_srt")))
                       ' Typing the barcode into the code box loads the product: the box then
                       ' shows the product's own code, with its name and company.
                       TypeIn(f.TxtCode, "T15BAR001")
                       Assert.Equal(code, Trim(f.TxtCode.Text))
                       Assert.Equal("T15 WIDGET", Trim(f.TxtName.Text))
                       Assert.Equal("T15PC", Trim(f.TxtCompany.Text))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Saving on the rate and rack screen writes the new rate 12.75 to the product and to its HO
    ''' stock row, both seeded at 10, and writes the rack number to brack for that product and
    ''' branch.
    ''' </summary>
    <Fact>
    Public Sub Rate_and_rack_update_sets_the_rate_of_the_product_and_its_stock_and_the_rack_of_the_branch()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into promas (pm_cod, pm_nm, pm_srt) values ('T15RR', 'T15 RACKED ITEM', 10)")
                       Exec("insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_srt) select pm_cod, pm_id, 'HO', 3, 10 from promas where pm_cod = 'T15RR'")
                       Dim f = OpenFrom(Of RackNRate)(m.RateAndRackUpdateToolStripMenuItem)
                       f.BtnSclose.PerformClick()
                       ' The branch is typed before the product code, and the product's name must
                       ' load from its code.
                       Assert.False(TypeIn(f.txtBranch, "HO"))
                       Assert.False(TypeIn(f.TxtCode, "T15RR"))
                       Assert.Equal("T15 RACKED ITEM", Trim(f.TxtName.Text))
                       f.Txtsrt.Text = "12.75"
                       f.txtrackno.Text = "T15-R7"
                       f.BtnSave.PerformClick()
                       Assert.Equal(12.75, CDbl(Scalar("select pm_srt from promas where pm_cod = 'T15RR'")))
                       Assert.Equal(12.75, CDbl(Scalar("select st_srt from stomas where st_cod = 'T15RR' and st_brcod = 'HO'")))
                       Assert.Equal("T15-R7", Scalar("select bk_rackno from brack where bk_pmcod = 'T15RR' and bk_brcod = 'HO'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Two layout rows are built. Row index i is Col minus 1, and the status list is set to that
    ''' index before the double-click on the first column, which takes the list's choice. The
    ''' asserts expect index 0 to be saved as Header.
    ''' </summary>
    <Fact>
    Public Sub A_barcode_layout_is_saved_by_print()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of BarcodeForm)(m.BarcodeFormatToolStripMenuItem)
                       TypeIn(f.txtcode, "T15L")
                       Dim g = f.DgBarcode
                       ' A new layout code starts with an empty grid, checked before any rows are
                       ' added.
                       Assert.Equal(0, CType(g.DataSource, DataTable).Rows.Count)
                       ' Status by a double-click with its choice, Col and fields typed.
                       For Each row In {({"1", "[Bar Code]", ""}), ({"2", "[Name]", "[Rate]"})}
                           Dim i = CInt(row(0)) - 1
                           f.CmbStatus.SelectedIndex = i
                           ClickCell(g, i, 0, twice:=True)
                           TypeAt(g, i, "Col", row(0))
                           TypeAt(g, i, "Field1", row(1))
                           ' Field2 is typed only where the row has one, so the first row keeps it
                           ' empty.
                           If row(2) <> "" Then TypeAt(g, i, "Field2", row(2))
                       Next
                       Click(f.BtnPrint)
                       ' Rows are ordered by column, so r(0) is column 1 and r(1) is column 2; the
                       ' Print click is what writes them.
                       Dim r = Rows("select b_status, b_col, b_f1, b_f2 from barcodeform where b_cod = 'T15L' order by b_col")
                       Assert.Equal(2, r.Count)
                       Assert.Equal("Header", Trim(r(0)("b_status")))
                       Assert.Equal("[Bar Code]", Trim(r(0)("b_f1")))
                       Assert.Equal(2, CInt(r(1)("b_col")))
                       Assert.Equal("[Rate]", Trim(r(1)("b_f2")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The same layout made with the mouse. Cells of row 0 are clicked 5 pixels inside their
    ''' display rectangle, and double-clicks on the first, third and fourth columns take the current
    ''' choices. The second column gets Col 1 typed and left with Tab.
    ''' </summary>
    <Fact>
    Public Sub A_barcode_layout_made_in_its_grid_is_saved_with_two_fields()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of BarcodeForm)(m.BarcodeFormatToolStripMenuItem)
                       ' The code is set by selecting the box, assigning the text and pressing
                       ' Tab, so the box's leave handling runs as it does when a user types the
                       ' code.
                       f.txtcode.Select()
                       f.txtcode.Text = "T39L"
                       Key(f.txtcode, Keys.Tab)
                       Dim g = f.DgBarcode
                       Dim At = Sub(col As Integer, twice As Boolean)
                                    Dim r = g.GetCellDisplayRectangle(col, 0, False)
                                    Click(g, r.X + 5, r.Y + 5, twice)
                                End Sub
                       ' Status by a double-click, Col typed and left with Tab, two fields by double-clicks.
                       At(0, True)
                       At(1, False)
                       g.BeginEdit(True)
                       g.EditingControl.Text = "1"
                       Key(g.EditingControl, Keys.Tab)
                       At(2, True)
                       ' The asserts expect the field list's choice at index 4 to be saved as
                       ' [Rate] in the second field, and the first field, double-clicked before
                       ' this change, to be saved as [Bar Code].
                       f.Cmbfields.SelectedIndex = 4
                       At(3, True)
                       Click(f.BtnPrint)
                       Dim saved = Rows("select b_status, b_f1, b_f2 from barcodeform where b_cod = 'T39L' and b_col = 1")
                       Assert.Equal(1, saved.Count)
                       Assert.Equal("Header", Trim(saved(0)("b_status")))
                       Assert.Equal("[Bar Code]", Trim(saved(0)("b_f1")))
                       Assert.Equal("[Rate]", Trim(saved(0)("b_f2")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The stock row holds 3 in batch B39; an adjustment of 2, added and saved, must leave 3 + 2 =
    ''' 5.
    ''' </summary>
    <Fact>
    Public Sub A_stock_adjustment_is_saved_by_a_click_on_Update_with_the_code_box_empty()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into promas (pm_cod, pm_nm, pm_srt) values ('T39SA', 'T39 ADJUSTED ITEM', 10)")
                       Exec("insert into stomas (st_cod, st_pmid, st_brcod, st_bn, st_qty, st_srt) select pm_cod, pm_id, 'HO', 'B39', 3, 10 from promas where pm_cod = 'T39SA'")
                       Dim f = OpenFrom(Of StkAdj)(m.StockAdjustmentToolStripMenuItem)
                       f.TxtPc.Select()
                       f.TxtPc.Text = "T39SA"
                       Key(f.TxtPc, Keys.Tab)
                       f.TxtAqty.Text = "2"
                       Click(f.BtnIadd)
                       ' Enter on the first stock line takes that line into the adjustment.
                       f.Liststock.Items(0).Focused = True
                       Key(f.Liststock, Keys.Enter)
                       ' The line is in the grid, and the emptied code box has the focus.
                       Assert.Equal("", f.TxtPc.Text)
                       ' CloseModalForms is on only for the Update click, so any dialog the save
                       ' opens is closed instead of blocking; it is reset even when the click
                       ' throws.
                       Ui.CloseModalForms = True
                       Try
                           Click(f.CmdUpdate)
                       Finally
                           Ui.CloseModalForms = False
                       End Try
                       Assert.Equal(5.0, CDbl(Scalar("select st_qty from stomas where st_cod = 'T39SA' and st_brcod = 'HO'")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The offer is stored in the inventory database, read through m_InvConstring. The list indexes
    ''' chosen, 1 and 1, are saved as om_typ and om_ptyp, and the dates are compared by their date
    ''' part only.
    ''' </summary>
    <Fact>
    Public Sub A_discount_offer_is_saved_in_the_inventory_catalog()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of FreeScheme)(m.OfferMasterToolStripMenuItem)
                       f.txtname.Text = "T15 FESTIVAL OFFER"
                       f.cmbOtyp.SelectedIndex = 1
                       f.CmbLInk.SelectedIndex = 1
                       f.DtpDtf.Value = New Date(2026, 12, 1)
                       f.DtpDtt.Value = New Date(2026, 12, 31)
                       f.TxtDisper.Text = "12.5"
                       f.BtnSave.PerformClick()
                       Dim r = Rows("select om_typ, om_ptyp, om_dis, om_dtf, om_dtt from offermas where om_name = 'T15 FESTIVAL OFFER'", m_InvConstring)
                       Assert.Equal(1, r.Count)
                       Assert.Equal(1, CInt(r(0)("om_typ")))
                       Assert.Equal(1, CInt(r(0)("om_ptyp")))
                       Assert.Equal(12.5, CDbl(r(0)("om_dis")))
                       Assert.Equal(New Date(2026, 12, 1), CDate(r(0)("om_dtf")).Date)
                       Assert.Equal(New Date(2026, 12, 31), CDate(r(0)("om_dtt")).Date)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Seeds a brand, a sub category, an item of both, and a kit whose combo lines hold the item.
    ''' It then opens each list and presses OK, and every list must show its code for the seeded
    ''' rows.
    ''' </summary>
    <Fact>
    Public Sub The_item_company_substitute_and_combo_lists_show_their_rows()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into commas (cm_cod, cm_nm) values ('T15LC', 'T15 LISTED BRAND')")
                       Exec("insert into subcat (sc_cod, sc_nm) values ('T15LS', 'T15 LISTED SUB CATEGORY')")
                       Exec("insert into promas (pm_cod, pm_nm, pm_cc, pm_subcat, pm_srt) values ('T15LI', 'T15 LISTED ITEM', 'T15LC', 'T15LS', 7)")
                       Exec("insert into promas (pm_cod, pm_nm, pm_srt) values ('T15LK', 'T15 LISTED KIT', 20)")
                       Exec("insert into combopack (co_pmcod, co_srt) values ('T15LK', 20)")
                       Exec("insert into combodet (cd_coid, cd_slno, cd_pmcod, cd_qty) select co_id, 1, 'T15LI', 2 from combopack where co_pmcod = 'T15LK'")
                       ' Turns the named column of the DataTable behind a form's grid into trimmed
                       ' strings for Assert.Contains.
                       Dim shown = Function(f As Form, col As String) CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r(col)))).ToList()
                       Dim items = OpenFrom(Of ProductlistNew)(m.ItemListToolStripMenuItem)
                       items.BtnOk.PerformClick()
                       Assert.Contains("T15LI", shown(items, "Code"))
                       Dim groups = OpenFrom(Of ComGrpSgrplist)(m.CompanyGroupSubGroupListToolStripMenuItem)
                       groups.BtnOk.PerformClick()
                       Assert.Contains("T15LC", shown(groups, "Code"))
                       Dim subs = OpenFrom(Of Sublist)(m.SubstituteListToolStripMenuItem)
                       subs.BtnOk.PerformClick()
                       Assert.Contains("T15LI", shown(subs, "PM_COD"))
                       Dim combos = OpenFrom(Of Combolist)(m.ComboListToolStripMenuItem)
                       combos.BtnOk.PerformClick()
                       ' The combo list shows the kit's part, T15LI, in its Code column.
                       Assert.Contains("T15LI", shown(combos, "Code"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The offer is made in the inventory database and its id is read back; the name box takes the
    ''' name and the id joined by a bar, as given here.
    ''' </summary>
    <Fact>
    Public Sub Offer_settings_link_an_offer_to_the_brands_typed_in_its_grid()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into offermas (om_name, om_typ, om_ptyp, om_dis) values ('T15 BRAND OFFER', 1, 1, 5)", m_InvConstring)
                       Dim id = Scalar("select om_id from offermas where om_name = 'T15 BRAND OFFER'", m_InvConstring)
                       Dim f = OpenFrom(Of OfferLink)(m.OfferSettingsToolStripMenuItem)
                       Assert.False(TypeIn(f.txtname, "T15 BRAND OFFER|" & id))
                       ' An offer with om_ptyp 1 shows Brand as its link. A code of GEN typed in
                       ' the grid fills in the name GENERAL, and the saved link row carries type
                       ' 1, that code and that name.
                       Assert.Equal("Brand", f.LblLink.Text)
                       TypeCell(f.DgvLink, 0, "CODE", "GEN")
                       Assert.Equal("GENERAL", Trim(CStr(f.DgvLink.Rows(0).Cells("NAME").Value)))
                       f.BtnSave.PerformClick()
                       Dim r = Rows("select ol_typ, ol_code, ol_name from offerlink where ol_omid = " & id, m_InvConstring)
                       Assert.Equal(1, r.Count)
                       Assert.Equal(1, CInt(r(0)("ol_typ")))
                       Assert.Equal("GEN", Trim(r(0)("ol_code")))
                       Assert.Equal("GENERAL", Trim(r(0)("ol_name")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The kit has pm_inv 2 and the part has none; typing the part as the pack's code must be
    ''' refused with the message, and the kit must be accepted.
    ''' </summary>
    <Fact>
    Public Sub A_combo_pack_is_saved_with_its_items()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into promas (pm_cod, pm_nm, pm_srt, pm_inv) values ('T15CK', 'T15 GIFT KIT', 30, 2)")
                       Exec("insert into promas (pm_cod, pm_nm, pm_srt) values ('T15CI', 'T15 KIT PART', 9)")
                       Dim f = OpenFrom(Of CombopackNew)(m.ComboPackEntryToolStripMenuItem)
                       ' A product that is not a combo is refused.
                       Assert.True(TypeIn(f.TxtCode, "T15CI"))
                       Assert.Equal("Not a Combo Item", Ui.LastMessage())
                       Assert.False(TypeIn(f.TxtCode, "T15CK"))
                       ' The kit's name loads into the label once its code is taken.
                       Assert.Equal("T15 GIFT KIT", f.LblName.Text)
                       TypeCell(f.DgvItem, 0, "CO_PMCOD", "T15CI")
                       TypeCell(f.DgvItem, 0, "CO_QTY", "2")
                       Assert.Equal("T15 KIT PART", Trim(CStr(f.DgvItem.Rows(0).Cells("PM_NM").Value)))
                       f.TxtSrt.Text = "28"
                       f.BtnSave.PerformClick()
                       Assert.Equal(28.0, CDbl(Scalar("select co_srt from combopack where co_pmcod = 'T15CK'")))
                       Dim r = Rows("select cd_slno, cd_pmcod, cd_qty from combodet join combopack on co_id = cd_coid where co_pmcod = 'T15CK'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal(1, CInt(r(0)("cd_slno")))
                       Assert.Equal("T15CI", Trim(r(0)("cd_pmcod")))
                       Assert.Equal(2.0, CDbl(r(0)("cd_qty")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A customer account is seeded under group SD with an address row, along with a product at 40;
    ''' S001 is refused as the contract's code and the new account is accepted.
    ''' </summary>
    <Fact>
    Public Sub A_rate_contract_is_saved_for_a_customer()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into acmas (ac_cod, ac_nm, ac_gc, ac_grid, ac_typ, ac_untyp, ac_maingc) select 'T15RC', 'T15 CONTRACT CUSTOMER', 'SD', gr_id, 1, 'SD', 'CUA' from groupmas where gr_cod = 'SD'")
                       Exec("insert into acaddress (ad_acid, ad_ad1) select ac_id, 'T15 LANE' from acmas where ac_cod = 'T15RC'")
                       Exec("insert into promas (pm_cod, pm_nm, pm_srt) values ('T15RI', 'T15 CONTRACT ITEM', 40)")
                       Dim f = OpenFrom(Of RTCont)(m.RateContractToolStripMenuItem)
                       ' A code that is not a customer is refused.
                       Assert.True(TypeIn(f.TxtCode, "S001"))
                       Assert.False(TypeIn(f.TxtCode, "T15RC"))
                       Assert.Equal("T15 CONTRACT CUSTOMER", f.LblName.Text)
                       f.DtpDtf.Value = New Date(2026, 11, 1)
                       f.DtpDtt.Value = New Date(2026, 11, 30)
                       ' Typing the product code in the rate grid fills its name into RT_PN before
                       ' any save.
                       TypeCell(f.DgvRate, 0, "RT_PC", "T15RI")
                       TypeCell(f.DgvRate, 0, "RT_RATE", "35.5")
                       Assert.Equal("T15 CONTRACT ITEM", Trim(CStr(f.DgvRate.Rows(0).Cells("RT_PN").Value)))
                       ' The save must show no message, and the one contract row must hold the
                       ' product, the rate 35.5 and both dates.
                       Dim before = Ui.Messages.Count
                       f.BtnSave.PerformClick()
                       Assert.Equal(before, Ui.Messages.Count)
                       Dim r = Rows("select rt_pmcod, rt_rate, rt_dtf, rt_dtt from rtcont where rt_accod = 'T15RC'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T15RI", Trim(r(0)("rt_pmcod")))
                       Assert.Equal(35.5, CDbl(r(0)("rt_rate")))
                       Assert.Equal(New Date(2026, 11, 1), CDate(r(0)("rt_dtf")).Date)
                       Assert.Equal(New Date(2026, 11, 30), CDate(r(0)("rt_dtt")).Date)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
