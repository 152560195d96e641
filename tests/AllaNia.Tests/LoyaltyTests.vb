Imports allaNia

''' <summary>A loyalty type's discount lines and a tier-1 member's bill. Codes start with L46.</summary>
Public Class LoyaltyTests
    ''' <summary>Product code of group gc at rate, 30 in stock at HO, sold to the sales account L46SALES.</summary>
    Private Shared Sub Product(code As String, gc As String, rate As Double)
        ' The sales account is set up on every call; each product inserted below points to it.
        Steps.Account("L46SALES", "L46 SALES ACCOUNT", "SA")
        ' Both inserts are skipped when the code already exists, so a rerun keeps the first run's
        ' values. The stock's st_nrt is half the rate, so a rate of 10 gives 5.
        Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp, pm_ig, pm_saaccod) select '" & code & "', 'ITEM " & code & "', 1, " & rate & ", " & rate & ", '" & gc & "', 'L46SALES' where not exists (select 1 from promas where pm_cod = '" & code & "')",
             "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select '" & code & "', pm_id, 'HO', 30, " & rate / 2 & ", " & rate & ", " & rate & " from promas where pm_cod = '" & code & "' and not exists (select 1 from stomas where st_cod = '" & code & "')")
    End Sub

    <Fact>
    Public Sub A_tier_1_members_bill_takes_the_types_discount_for_the_group_of_a_product()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' The current sy_cusloy is kept so that Finally can put it back, even when an
                   ' assertion fails.
                   Dim was = Screens.Scalar("select coalesce(sy_cusloy, 0) from sysc")
                   Try
                       Product("L46A", "L46G", 10)
                       Product("L46B", "L46H", 4)
                       ' The type: tier 1, 10 % on group L46G and 50 % on a category neither product is of.
                       Dim f = OpenFrom(Of LoyaltyType)(m.LoyaltyTypesToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, ""))
                       TypeIn(f.Txtname, "L46 GOLD")
                       ' Index 1 is tier 1, as the comment on the type above expects.
                       f.CmbTier.SelectedIndex = 1
                       TypeCell(f.DgvDet, 0, "LD_GPCOD", "L46G")
                       TypeCell(f.DgvDet, 0, "LD_PER", "10")
                       ' Row 1 names only category L46X and no group, so neither product should
                       ' match it.
                       TypeCell(f.DgvDet, 1, "LD_CATCOD", "L46X")
                       TypeCell(f.DgvDet, 1, "LD_PER", "50")
                       Click(f.CmdSave)
                       Dim id = Screens.Scalar("select max(lt_id) from loyaltytype where lt_nm = 'L46 GOLD'")
                       Assert.False(TypeIn(f.TxtCode, id))
                       Assert.Equal("L46G", Trim(RnullS(f.DgvDet.Rows(0).Cells("LD_GPCOD").Value)))
                       Assert.Equal("L46X", Trim(RnullS(f.DgvDet.Rows(1).Cells("LD_CATCOD").Value)))
                       Assert.Equal(10.0, Val(f.DgvDet.Rows(0).Cells("LD_PER").Value))
                       f.Close()
                       ' Member L46M is replaced on every run and tied to the new type through
                       ' lm_ltyp. Setting sy_cusloy to 1 turns loyalty on for the bill.
                       Exec("delete from loyaltymas where lm_cod = 'L46M'",
                            "insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_inactive, lm_ltyp) values ('L46M', 'L46 MEMBER', '9000000461', 0, " & id & ")",
                            "update sysc set sy_cusloy = 1")
                       m.BillingToolStripMenuItem.PerformClick()
                       ' The last Billing child is the form just opened by the menu click.
                       Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                       TypeIn(b.TxtMob, "9000000461")
                       b.TxtRc.Text = "R01"
                       TypeIn(b.TxtCrCode, "CASH")
                       ' Column 1 of the grid takes the product code and column 3 the quantity.
                       Steps.Cell(b.KtFlex1, 1, 1, "L46A")
                       Steps.Cell(b.KtFlex1, 1, 3, "2")
                       Steps.Cell(b.KtFlex1, 2, 1, "L46B")
                       Steps.Cell(b.KtFlex1, 2, 3, "5")
                       ' 2 x 10 less 10 %, and 5 x 4 with no line for its group.
                       Assert.Equal(2.0, Val(b.KtFlex1.TextMatrix(1, 13)))
                       Assert.Equal(0.0, Val(b.KtFlex1.TextMatrix(2, 13)))
                       ' The net is 20 + 20 = 40 gross, less the 2 taken on L46A.
                       Assert.Equal(38.0, Val(b.LblNet.Text))
                       b.ChkPrint.Checked = False
                       Ui.CloseModalForms = True
                       Try
                           ' Printing is unticked, and CloseModalForms wraps only the click, so
                           ' the save goes through without waiting on a dialog.
                           b.BtnPrint.PerformClick()
                       Finally
                           Ui.CloseModalForms = False
                       End Try
                       ' The newest bill holding an L46A line is taken. Its header must keep the
                       ' gross of 40 and the discount of 2, and the L46A line must carry the whole
                       ' discount of 2.
                       Dim bill = Steps.Q("select h.sh_amt, h.sh_disamt, d.sd_disamt from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'L46A' order by h.sh_id desc").Rows(0)
                       Assert.Equal(40.0, CDbl(bill("sh_amt")))
                       Assert.Equal(2.0, CDbl(bill("sh_disamt")))
                       Assert.Equal(2.0, CDbl(bill("sd_disamt")))
                   Finally
                       ' Loyalty is set back to its old value before the windows are closed,
                       ' whether or not the test passed.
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

    ''' <summary>Runs body with loyalty on at 2 points a unit, Same day Point Redeem No, tier-1 type L59 GOLD
    ''' (3 % on group L59G) and product L59A at 17.50 of that group; the settings are put back after.</summary>
    Private Shared Sub WithLoyalty(body As Action(Of Mainform))
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' The three old settings are kept in order and restored in the same order in
                   ' Finally.
                   Dim was = Rows("select sy_cusloy, sy_cuspoint, sy_samedayredeem from sysc")(0)
                   Try
                       Product("L59A", "L59G", 17.5)
                       ' Type 959 and its single 3 % line on group L59G are inserted only when
                       ' they are absent. The update then turns loyalty on with 2 points a unit
                       ' and with same-day redeem set to No.
                       Exec("insert into loyaltytype (lt_id, lt_nm, lt_ttyp, lt_ctyp, lt_freeze) select 959, 'L59 GOLD', 1, 0, 0 where not exists (select 1 from loyaltytype where lt_id = 959)",
                            "insert into loyaltytypedet (ld_ltid, ld_sn, ld_gpcod, ld_per) select 959, 1, 'L59G', 3 where not exists (select 1 from loyaltytypedet where ld_ltid = 959)",
                            "update sysc set sy_cusloy = 1, sy_cuspoint = 2, sy_samedayredeem = 0")
                       body(m)
                   Finally
                       Exec("update sysc set sy_cusloy = " & was(0) & ", sy_cuspoint = " & was(1) & ", sy_samedayredeem = " & was(2))
                       FigureTests.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Member code of type L59 GOLD with mobile 9000000590 + n and no points, billed qty of L59A to CASH
    ''' through Billing; the bill's number.</summary>
    Private Shared Function MemberBill(m As Mainform, code As String, n As Integer, qty As Integer) As String
        ' n keeps each member's mobile distinct; for example n = 1 gives 9000000591, the number
        ' the redeem test types.
        Dim mobile = (9000000590L + n).ToString()
        ' The member's points are cleared on every run so the member starts with none. The member
        ' row itself is inserted only if it is absent.
        Exec("delete from points where p_lmcod = '" & code & "'",
             "insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_inactive, lm_ltyp) select '" & code & "', 'MEMBER " & code & "', '" & mobile & "', 0, 959 where not exists (select 1 from loyaltymas where lm_cod = '" & code & "')")
        m.BillingToolStripMenuItem.PerformClick()
        Dim b = m.MdiChildren.OfType(Of Billing)().Last()
        TypeIn(b.TxtMob, mobile)
        FigureTests.Save(FigureTests.Bill(b, "CASH", "L59A", qty).BtnPrint)
        ' The newest bill with that mobile is the one just saved.
        Return Scalar("select sh_no from salhead where sh_mobile = '" & mobile & "' order by sh_id desc")
    End Function

    ''' <summary>The points earned yesterday are 1,151.84 less 100 and 50 redeemed: a float sum just under the 1,001.84
    ''' shown.</summary>
    <Fact>
    Public Sub With_Same_day_Point_Redeem_No_Redeem_Point_takes_only_points_earned_before_today()
        WithLoyalty(Sub(m)
                        ' This bill earns points today, and under Same day Point Redeem No they
                        ' must not count.
                        MemberBill(m, "L59R", 1, 2)
                        Dim d = Format(m_Date.AddDays(-1), "yyyy-MM-dd")
                        ' Yesterday the member earned 1151.84 (p_trn 1) and redeemed 100 and 50
                        ' (p_trn -1), leaving 1151.84 - 150 = 1001.84.
                        Exec("insert into points (p_lmcod, p_dt, p_billno, p_brcod, p_pointamt, p_trn) values ('L59R', '" & d & "', 'L59OLD', 'HO', 1151.84, 1), " &
                             "('L59R', '" & d & "', 'L59R1', 'HO', 100, -1), ('L59R', '" & d & "', 'L59R2', 'HO', 50, -1)")
                        Dim f = OpenFrom(Of Redeem)(m.RedeemPointToolStripMenuItem)
                        Assert.False(TypeIn(f.TxtMobile, "9000000591"))
                        ' The balance leaves out the points earned by today's L59A bill.
                        Assert.Equal(1001.84, Val(f.LblBalance.Text))
                        f.TxtRc.Text = "R01"
                        ' Redeeming 1010 is more than the 1001.84 balance, so the save must be
                        ' refused.
                        f.TxtAmt.Text = "1010"
                        Click(f.BtnSave)
                        Assert.StartsWith("Error Points more than balance", Ui.LastMessage())
                        ' The full balance as shown must go through, even though the summed points
                        ' fall just below it.
                        f.TxtAmt.Text = "1001.84"
                        Click(f.BtnSave)
                        Assert.StartsWith("Redeem No. ", Ui.LastMessage())
                        ' After reopening the member the balance is 0, so redeeming even 1 is
                        ' refused with balance 0.
                        Assert.False(TypeIn(f.TxtMobile, "9000000591"))
                        f.TxtAmt.Text = "1"
                        Click(f.BtnSave)
                        Assert.Equal("Error Points more than balance 0", Ui.LastMessage())
                        Dim b = m.MdiChildren.OfType(Of Billing)().Last()
                        TypeIn(b.TxtMob, "9000000591")
                        ' Billing must not offer today's points either.
                        Assert.Equal(0.0, Val(b.lblPoints.Text))
                    End Sub)
    End Sub

    <Fact>
    Public Sub A_cancelled_members_bill_leaves_the_Loyalty_Summary()
        WithLoyalty(Sub(m)
                        Dim no = MemberBill(m, "L59C", 2, 2)
                        ' The member's bill is cancelled before the summary is run.
                        FigureTests.CancelBill(m, no)
                        Dim f = OpenFrom(Of LoyaltySummary)(m.LoyaltySumaryToolStripMenuItem)
                        f.BtnOk.PerformClick()
                        ' The member's row must show 0 points and 0 balance, so the cancelled
                        ' bill's points no longer count.
                        Dim r = CType(GridSource(f), DataTable).Select("Code = 'L59C'")(0)
                        Assert.Equal({0.0, 0.0}, {CDbl(r("Points")), CDbl(r("Balance"))})
                    End Sub)
    End Sub

    <Fact>
    Public Sub A_members_sales_return_pays_back_what_the_bill_took()
        WithLoyalty(Sub(m)
                        Dim no = MemberBill(m, "L59S", 3, 3)
                        Dim c = OpenFrom(Of CreditNote)(m.SalesReturnToolStripMenuItem)
                        TypeIn(c.TxtCrCode, "CASH")
                        c.TxtRc.Text = "R01"
                        c.txtorderno.Text = no
                        c.BtnSrt.PerformClick()
                        ' 3 x 17.50 = 52.50, less 3 % (1.575), leaves 50.925, which the return
                        ' shows as 50.92.
                        Assert.Equal(50.92, Val(c.LblNet.Text))
                        FigureTests.Save(c.BtnPrint)
                        ' The ledger rows of type 07 belong to the latest return made against the
                        ' bill. Each side, le_tc 2 and 1, is summed and rounded to 2 places, and
                        ' both sides must come to the 50.92 the bill took.
                        Dim v = Rows("select round(sum(case when le_tc = '2' then le_amt end)::numeric, 2), round(sum(case when le_tc = '1' then le_amt end)::numeric, 2) from ledger " &
                                     "where le_vtyp = '07' and le_rn = (select sh_no from srethead where sh_ordno = '" & no & "' order by sh_id desc limit 1)")(0)
                        Assert.Equal({50.92, 50.92}, {CDbl(v(0)), CDbl(v(1))})
                    End Sub)
    End Sub
End Class
