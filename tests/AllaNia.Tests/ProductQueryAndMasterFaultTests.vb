Imports allaNia

''' <summary>Faults of the product and tax masters. Codes start with H1P so no other test meets them.</summary>
Public Class ProductQueryAndMasterFaultTests
    ''' <summary>Opens Product Master on a new code with its company, group and sub group (made here)
    ''' and every account code typed, leaving the name to the test.</summary>
    Private Shared Function NewProduct(m As Mainform) As ProctMaster
        ' The company, group and sub group are inserted only when their codes are missing, so each
        ' test that calls this reuses the rows an earlier call made.
        Exec("insert into commas (cm_cod, cm_nm) select 'H1PC', 'H1P MAKER' where not exists (select 1 from commas where cm_cod = 'H1PC')",
             "insert into genmas (ge_cod, ge_nm) select 'H1PG', 'H1P GROUP' where not exists (select 1 from genmas where ge_cod = 'H1PG')",
             "insert into sgroup (sg_cod, sg_nm) select 'H1PS', 'H1P SUB GROUP' where not exists (select 1 from sgroup where sg_cod = 'H1PS')")
        Dim f = OpenFrom(Of ProctMaster)(m.ProductMasterToolStripMenuItem)
        ' Leaving the code box with the code the form opened on must return False, as must each
        ' code typed after it.
        Assert.False(Leave(f.TxtCode))
        Assert.False(TypeIn(f.TxtCompany, "H1PC"))
        Assert.False(TypeIn(f.Txtgeneric, "H1PG"))
        Assert.False(TypeIn(f.Txtcategory, "H1PS"))
        ' Of the four account boxes, the first two take C001 and the other two take S001; the
        ' box's name is the failure message.
        For Each b In {f.txtSalesCode, f.TxtSraccod, f.TxtPuaccod, f.TxtPpraccod}
            Assert.False(TypeIn(b, If(b Is f.txtSalesCode OrElse b Is f.TxtSraccod, "C001", "S001")), b.Name)
        Next
        Return f
    End Function

    ''' <summary>
    ''' Saving with a blank name must show the blank-name message and keep the group and account
    ''' codes; naming the product and saving again must store that name under the code read before
    ''' the first save.
    ''' </summary>
    <Fact>
    Public Sub A_product_saved_without_a_name_keeps_what_was_typed()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = NewProduct(m)
                       ' The code is kept now because the saved row is later looked up by it.
                       Dim code = Trim(f.TxtCode.Text)
                       f.TxtName.Text = ""
                       f.BtnSave.PerformClick()
                       Assert.Equal("Name Cannot be blank", Ui.LastMessage())
                       Assert.Equal("H1PG", Trim(f.Txtgeneric.Text))
                       Assert.Equal("C001", Trim(f.txtSalesCode.Text))
                       f.TxtName.Text = "H1P NAMED LATER"
                       f.BtnSave.PerformClick()
                       Assert.Equal("H1P NAMED LATER", Scalar("select pm_nm from promas where pm_cod = '" & code & "'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' With an unknown group code in the focused box, Exit must close or hide the form without
    ''' adding any message; the message count taken before the click must be unchanged after it.
    ''' </summary>
    <Fact>
    Public Sub Product_Master_closes_with_Exit_while_its_group_box_holds_an_unknown_code()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = NewProduct(m)
                       f.Txtgeneric.Select()
                       f.Txtgeneric.Text = "H1PX"
                       Dim before = Ui.Messages.Count
                       Click(f.BtnExit)
                       Assert.True(f.IsDisposed OrElse Not f.Visible)
                       Assert.Equal(before, Ui.Messages.Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Product_Master_s_restore_button_does_not_minimise_the_window()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProctMaster)(m.ProductMasterToolStripMenuItem)
                       Dim states As New List(Of FormWindowState)
                       ' Every resize records the window state, so a minimise passed through on
                       ' the way back to Normal is caught even though the final state alone would
                       ' not show it.
                       AddHandler f.Resize, Sub() states.Add(f.WindowState)
                       Click(f.BtnMx)
                       Assert.DoesNotContain(FormWindowState.Minimized, states)
                       Assert.Equal(FormWindowState.Normal, f.WindowState)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Product_Master_keeps_Save_off_for_a_user_without_add_or_edit_rights()
        Ui.Run(Sub()
                   Ui.OpenLogin().Close()
                   ' A user of its own with CLERK's password and only the right to view Product Master.
                   Exec("insert into tbluser (usr_scode, usr_susername, usr_spassword, usr_typ, usr_sbrcode, usr_backdays, usr_editrate, usr_editvoucher, usr_showcost) select '71', 'H1PVIEW', usr_spassword, 2, 'HO', 0, 0, 0, 0 from tbluser where usr_susername = 'CLERK' and not exists (select 1 from tbluser where usr_susername = 'H1PVIEW')",
                        "insert into userrights (ur_usr, ur_typ, ur_val, ur_add, ur_edit, ur_delete, ur_disp) select 'H1PVIEW', 'INVMST', 'Product Master', 0, 0, 0, 1 where not exists (select 1 from userrights where ur_usr = 'H1PVIEW')")
                   ' The new user signs in with the password copied from CLERK, typed as clerk.
                   Dim m = Ui.Login("H1PVIEW", "clerk")
                   Try
                       Dim f = OpenFrom(Of ProctMaster)(m.ProductMasterToolStripMenuItem)
                       ' Focus is moved to the name box and back to the code box, and DoEvents
                       ' runs the pending focus messages. The code box must end focused, and Save
                       ' must stay off for a user whose only right on this screen is display.
                       f.TxtName.Select()
                       f.TxtCode.Select()
                       Application.DoEvents()
                       Assert.True(f.TxtCode.Focused)
                       Assert.False(f.BtnSave.Enabled)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A rate saved with IGST and CGST account codes must not pass them on to the next rate typed
    ''' on the same form: the second rate is saved with its own name, and both of its account
    ''' columns read back empty.
    ''' </summary>
    <Fact>
    Public Sub A_new_tax_rate_typed_after_a_saved_one_does_not_take_its_IGST_accounts()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of PtaxMaster)(m.TaxFileToolStripMenuItem)
                       Assert.False(TypeIn(f.txtTaxPercentage, "71.5"))
                       f.txtDesc.Text = "H1P TAX A"
                       f.TxtSaIgstac.Text = "C001"
                       f.TxtSaTxCgstac.Text = "S001"
                       f.cmdSave.PerformClick()
                       ' The first save must store the typed account, which shows the form held it
                       ' before the second rate was typed.
                       Assert.Equal("C001", Scalar("select tx_igstsaac from ptxmas where tx_per = 71.5"))
                       Assert.False(TypeIn(f.txtTaxPercentage, "72.5"))
                       f.txtDesc.Text = "H1P TAX B"
                       f.cmdSave.PerformClick()
                       Assert.Equal("H1P TAX B", Scalar("select tx_nm from ptxmas where tx_per = 72.5"))
                       Assert.Equal("", Scalar("select tx_igstsaac from ptxmas where tx_per = 72.5"))
                       Assert.Equal("", Scalar("select tx_cgstac from ptxmas where tx_per = 72.5"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
