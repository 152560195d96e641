Imports allaNia

''' <summary>The product masters (issue 15) through the screens Mainform opens, logged in as ADMIN.</summary>
Public Class ProductTests
    ''' <summary>Runs a statement of literal values made by the test through the program's client.</summary>
    Private Shared Sub Exec(sql As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Assert.True(Srv.fbUPDAquery(m_Constring, sql, "QUERY_USER", "QUERY_PASSWORD"), sql)
    End Sub

    <Fact>
    Public Sub A_company_is_saved_and_kept_while_a_product_names_it()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of CompanyMaster)(m.CompanyMasterToolStripMenuItem)
                       f.TxtCode.Text = "T15CO"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "T15 BRAND"
                       f.CmdSave.PerformClick()
                       Assert.Equal("T15 BRAND", Scalar("select cm_nm from commas where cm_cod = 'T15CO'"))
                       Exec("insert into promas (pm_cod, pm_nm, pm_cc) values ('T15P0', 'T15 BRANDED ITEM', 'T15CO')")
                       Ui.AnswerYes = True
                       f.TxtCode.Text = "T15CO"
                       Validate(f, "TxtCode_Validating")
                       f.CmdDelete.PerformClick()
                       Assert.Equal(m_MsgCannotDelete, Ui.LastMessage())
                       Assert.Equal(1, Rows("select cm_cod from commas where cm_cod = 'T15CO'").Count)
                   Finally
                       Ui.AnswerYes = False
                       Exec("delete from promas where pm_cod = 'T15P0'")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_company_without_a_name_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of CompanyMaster)(m.CompanyMasterToolStripMenuItem)
                       f.TxtCode.Text = ""
                       Assert.True(Validate(f, "TxtCode_Validating"))
                       f.TxtCode.Text = "T15CX"
                       Validate(f, "TxtCode_Validating")
                       f.Txtname.Text = " "
                       Dim before = Ui.Messages.Count
                       f.CmdSave.PerformClick()
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Name Cannot be blank", Ui.LastMessage())
                       Assert.Equal(0, Rows("select cm_cod from commas where cm_cod = 'T15CX'").Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_product_group_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProductGroupMaster)(m.GroupMasterToolStripMenuItem)
                       f.TxtCode.Text = "T15GE"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "T15 GROUP"
                       f.CmdSave.PerformClick()
                       Assert.Equal("T15 GROUP", Scalar("select ge_nm from genmas where ge_cod = 'T15GE'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_product_sub_group_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProductGroupSubMaster)(m.SubGroupMasterToolStripMenuItem)
                       f.TxtCode.Text = "T15SG"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "T15 SUB GROUP"
                       f.CmdSave.PerformClick()
                       Assert.Equal("T15 SUB GROUP", Scalar("select sg_nm from sgroup where sg_cod = 'T15SG'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_sub_category_is_saved_with_its_barcodes()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProductSubCat)(m.SubCategoryMasterToolStripMenuItem)
                       f.TxtCode.Text = "T15SC"
                       Assert.False(Validate(f, "txtcode_Validating"))
                       f.txtname.Text = "T15 SUB CATEGORY"
                       CType(f.DgvPack.DataSource, DataTable).Rows.Add("T15SCBAR1")
                       f.Btnsave.PerformClick()
                       Assert.Equal("T15 SUB CATEGORY", Scalar("select sc_nm from subcat where sc_cod = 'T15SC'"))
                       Assert.Equal("T15SCBAR1", Scalar("select bs_barcode from subcatbarcode join subcat on sc_id = bs_scid where sc_cod = 'T15SC'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_tax_is_saved_by_its_percentage()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of PtaxMaster)(m.TaxFileToolStripMenuItem)
                       f.txtTaxPercentage.Text = "15.5"
                       Assert.False(Validate(f, "txtTaxPercentage_Validating"))
                       f.txtDesc.Text = "T15 TAX"
                       f.txtSalesCode.Text = "C001"
                       Validate(f, "txtsalesCode_Validating")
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
                       Exec("insert into commas (cm_cod, cm_nm) values ('T15PC', 'T15 MAKER')")
                       Exec("insert into genmas (ge_cod, ge_nm) values ('T15PG', 'T15 PRODUCT GROUP')")
                       Exec("insert into sgroup (sg_cod, sg_nm) values ('T15PS', 'T15 PRODUCT SUB GROUP')")
                       Dim f = OpenFrom(Of ProctMaster)(m.ProductMasterToolStripMenuItem)
                       Dim code = Trim(f.TxtCode.Text)
                       Assert.NotEqual("", code)
                       Assert.False(Validate(f, "txtcode_Validating"))
                       f.TxtName.Text = "T15 WIDGET"
                       f.TxtCompany.Text = "T15PC"
                       Assert.False(Validate(f, "txtcompany_Validating"))
                       f.Txtgeneric.Text = "T15PG"
                       Assert.False(Validate(f, "txtgeneric_Validating"))
                       f.Txtcategory.Text = "T15PS"
                       Assert.False(Validate(f, "txtcategory_Validating"))
                       f.txtSalesCode.Text = "C001"
                       f.TxtSraccod.Text = "C001"
                       f.TxtPuaccod.Text = "S001"
                       f.TxtPpraccod.Text = "S001"
                       For Each v In {"txtSalesCode_Validating", "TxtSraccod_Validating", "TxtPuaccod_Validating", "TxtPpraccod_Validating"}
                           Assert.False(Validate(f, v), v)
                       Next
                       f.Txtsrt.Text = "25.5"
                       f.Txtbarcode.Text = "T15BAR001"
                       Assert.False(Validate(f, "Txtbarcode_Validating"))
                       f.BtnSave.PerformClick()
                       Dim r = Rows("select pm_cod, pm_nm, pm_cc, pm_ig, pm_sg, pm_srt, pm_barcode from promas where pm_barcode = 'T15BAR001'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal(code, Trim(r(0)("pm_cod")))
                       Assert.Equal("T15 WIDGET", Trim(r(0)("pm_nm")))
                       Assert.Equal("T15PC", Trim(r(0)("pm_cc")))
                       Assert.Equal("T15PG", Trim(r(0)("pm_ig")))
                       Assert.Equal("T15PS", Trim(r(0)("pm_sg")))
                       Assert.Equal(25.5, CDbl(r(0)("pm_srt")))
                       f.TxtCode.Text = "T15BAR001"
                       Validate(f, "txtcode_Validating")
                       Assert.Equal(code, Trim(f.TxtCode.Text))
                       Assert.Equal("T15 WIDGET", Trim(f.TxtName.Text))
                       Assert.Equal("T15PC", Trim(f.TxtCompany.Text))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_product_without_a_company_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProctMaster)(m.ProductMasterToolStripMenuItem)
                       f.TxtName.Text = "T15 NO COMPANY"
                       Dim before = Ui.Messages.Count
                       f.BtnSave.PerformClick()
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Invalid Company Code", Ui.LastMessage())
                       Assert.Equal(0, Rows("select pm_cod from promas where pm_nm = 'T15 NO COMPANY'").Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
