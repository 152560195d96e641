Imports allaNia

''' <summary>A loyalty type's discount lines and a tier-1 member's bill (issue 46). Codes start with L46.</summary>
Public Class LoyaltyTests
    ''' <summary>Product code of group gc at rate, 30 in stock at HO, sold to the sales account L46SALES.</summary>
    Private Shared Sub Product(code As String, gc As String, rate As Double)
        T2.Account("L46SALES", "L46 SALES ACCOUNT", "SA")
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_ig, pm_saaccod) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", '" & gc & "', 'L46SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')",
             "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', 30, " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')")
    End Sub

    <Fact>
    Public Sub A_tier_1_members_bill_takes_the_types_discount_for_the_group_of_a_product()
        Ui.Run(Sub()
                   Dim m = T2.Admin()
                   Dim was = Screens.Scalar("select coalesce(sy_cusloy, 0) from sysc")
                   Try
                       Product("L46A", "L46G", 10)
                       Product("L46B", "L46H", 4)
                       ' The type: tier 1, 10 % on group L46G and 50 % on a category neither product is of.
                       Dim f = OpenFrom(Of LoyaltyType)(m.LoyaltyTypesToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, ""))
                       TypeIn(f.Txtname, "L46 GOLD")
                       f.CmbTier.SelectedIndex = 1
                       TypeCell(f.DgvDet, 0, "LD_GPCOD", "L46G")
                       TypeCell(f.DgvDet, 0, "LD_PER", "10")
                       TypeCell(f.DgvDet, 1, "LD_CATCOD", "L46X")
                       TypeCell(f.DgvDet, 1, "LD_PER", "50")
                       Click(f.CmdSave)
                       Dim id = Screens.Scalar("select max(lt_id) from loyaltytype where lt_nm = 'L46 GOLD'")
                       Assert.False(TypeIn(f.TxtCode, id))
                       Assert.Equal("L46G", Trim(RnullS(f.DgvDet.Rows(0).Cells("LD_GPCOD").Value)))
                       Assert.Equal("L46X", Trim(RnullS(f.DgvDet.Rows(1).Cells("LD_CATCOD").Value)))
                       Assert.Equal(10.0, Val(f.DgvDet.Rows(0).Cells("LD_PER").Value))
                       f.Close()
                       Exec("delete from loyaltymas where lm_cod = 'L46M'",
                            "insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_inactive, lm_ltyp) values ('L46M', 'L46 MEMBER', '9000000461', 0, " & id & ")",
                            "update sysc set sy_cusloy = 1")
                       m.BillingToolStripMenuItem.PerformClick()
                       Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                       TypeIn(b.TxtMob, "9000000461")
                       b.TxtRc.Text = "R01"
                       TypeIn(b.TxtCrCode, "CASH")
                       T2.Cell(b.KtFlex1, 1, 1, "L46A")
                       T2.Cell(b.KtFlex1, 1, 3, "2")
                       T2.Cell(b.KtFlex1, 2, 1, "L46B")
                       T2.Cell(b.KtFlex1, 2, 3, "5")
                       ' 2 x 10 less 10 %, and 5 x 4 with no line for its group.
                       Assert.Equal(2.0, Val(b.KtFlex1.TextMatrix(1, 13)))
                       Assert.Equal(0.0, Val(b.KtFlex1.TextMatrix(2, 13)))
                       Assert.Equal(38.0, Val(b.LblNet.Text))
                       b.ChkPrint.Checked = False
                       Ui.CloseModalForms = True
                       Try
                           b.BtnPrint.PerformClick()
                       Finally
                           Ui.CloseModalForms = False
                       End Try
                       Dim bill = T2.Q("select h.sh_amt, h.sh_disamt, d.sd_disamt from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'L46A' order by h.sh_id desc").Rows(0)
                       Assert.Equal(40.0, CDbl(bill("sh_amt")))
                       Assert.Equal(2.0, CDbl(bill("sh_disamt")))
                       Assert.Equal(2.0, CDbl(bill("sd_disamt")))
                   Finally
                       Exec("update sysc set sy_cusloy = " & was)
                       Ui.CloseModalForms = True
                       Try
                           CloseAll()
                       Finally
                           Ui.CloseModalForms = False
                       End Try
                   End Try
               End Sub)
    End Sub
End Class
