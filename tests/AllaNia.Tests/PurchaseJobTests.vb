Imports allaNia

''' <summary>Purchase and stock: the GRN entry (Inventory > Transactions > GRN Entry), its posting
''' to stock and the ledger, and the purchase return.</summary>
Public Class PurchaseJobTests
    ''' <summary>A supplier PS2SUP, a purchase account PS2PUR and a soap PS2P1 bought into it.</summary>
    Private Shared Sub Seed()
        Account("PS2SUP", "PS2 SUPPLIER", "SC")
        Account("PS2PUR", "PS2 PURCHASE", "PU")
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        For Each s In {"update acmas set ac_typ = 1 where ac_cod = 'PS2SUP'",
                       "insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_mrp, pm_puaccod) select 'PS2P1', 'PS2 SOAP', 1, 8, 10, 12, 'PS2PUR' where not exists (select 1 from promas where pm_cod = 'PS2P1')"}
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>Opens GRN Entry from its menu, names the supplier and bill, and loads qty lines of the
    ''' soap at rate 8 through its DataLoader.</summary>
    Private Shared Function GrnOf(m As Mainform, billno As String, qty As Integer) As Purchase
        Dim f = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
        f.txtSupCode.Text = "PS2SUP"
        Validate(f, "txtSupCode_Validating")
        f.txtBillNo.Text = billno
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Ui.Open(Of DataLoader)()
                               If d Is Nothing OrElse Not d.Visible Then Exit Sub
                               t.Stop()
                               Clipboard.SetText(String.Join(vbTab, {"PS2P1", "PS2 SOAP", CStr(qty), "0", "8", "0", "0", "B1", "", "", "10", "12", "0"}) & vbCrLf)
                               d.BtnPaste.PerformClick()
                               d.BtnOk.PerformClick()
                           End Sub
        t.Start()
        f.BtnDataloader.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub A_saved_GRN_entry_loads_back_by_its_voucher_number()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim bill = "PS2-" & (Date.Now.Ticks Mod 100000000)
                   Dim f = GrnOf(m, bill, 5)
                   Assert.Equal(40.0, Val(f.LblNet.Text))
                   Dim vn = CInt(Val(f.txtVouNo.Text))
                   f.Btnsave.PerformClick()
                   Assert.Equal(bill, Scalar("select trh_rn from trcthead where trh_vn = " & vn))
                   Assert.Equal(CStr(vn + 1), f.txtVouNo.Text)
                   f.txtVouNo.Text = CStr(vn)
                   Validate(f, "txtVouNo_Validating")
                   Assert.Equal("PS2SUP", f.txtSupCode.Text)
                   Assert.Equal(bill, f.txtBillNo.Text)
                   Assert.Equal("PS2P1", f.KtFlex1.get_TextMatrix(1, 1))
                   Assert.Equal(5.0, Val(f.KtFlex1.get_TextMatrix(1, 4)))
                   Assert.Equal(40.0, Val(f.LblNet.Text))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_posted_GRN_brings_its_stock_in_and_credits_the_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = GrnOf(m, "PS2-" & (Date.Now.Ticks Mod 100000000), 6)
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Dim grn = f.LblGrn.Text
                   Assert.False(String.IsNullOrEmpty(grn), String.Join(" | ", Ui.Messages))
                   Assert.Equal("6", Scalar("select st_qty from stomas where st_cod = 'PS2P1' and st_vn = '" & grn & "' and st_brcod = 'HO'"))
                   Dim lvn = Scalar("select rh_levn from rcthead where rh_grn = '" & grn & "' and rh_brcod = 'HO'")
                   Assert.Equal("48", Scalar("select le_amt from ledger where le_vtyp = '04' and le_vn = " & lvn & " and le_cod = 'PS2SUP' and le_tc = '2'"))
                   Assert.Equal("48", Scalar("select le_amt from ledger where le_vtyp = '04' and le_vn = " & lvn & " and le_cod = 'PS2PUR' and le_tc = '1'"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_GRN_entry_without_a_bill_number_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = GrnOf(m, "", 1)
                   f.Btnsave.PerformClick()
                   Assert.Equal("Bill No. not entered", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Opens Purchase Return from its menu for supplier PS2SUP and enters qty packs of
    ''' PS2P2, picking its batch bought from PS2SUP in the batch list as Enter picks it.</summary>
    Private Shared Function ReturnOf(m As Mainform, qty As Integer, Optional pick As Boolean = True) As PurchaseReturn
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_puaccod) select 'PS2P2', 'PS2 SHAMPOO', 1, 8, 10, 'PS2PUR' where not exists (select 1 from promas where pm_cod = 'PS2P2')",
                       "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_prt, st_nrt, st_sup, st_rn) select 'PS2P2', pm_id, 'HO', 20, 8, 8, 'PS2SUP', 'PS2-R' from promas where pm_cod = 'PS2P2' and not exists (select 1 from stomas where st_cod = 'PS2P2')"}
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
        Dim f = OpenFrom(Of PurchaseReturn)(m.PurchaseReturnToolStripMenuItem)
        f.txtSupCode.Text = "PS2SUP"
        Validate(f, "txtSupCode_Validating")
        f.KtFlex1.Row = 1
        f.KtFlex1.Col = 1
        f.KtFlex1.set_TextMatrix(1, 1, "PS2P2")
        Call_(f, "KtFlex1_KtValidate", f, EventArgs.Empty)
        f.KtFlex1.Col = 3
        f.KtFlex1.set_TextMatrix(1, 3, CStr(qty))
        Call_(f, "KtFlex1_KtValidate", f, EventArgs.Empty)
        If pick Then
            f.DgStock.CurrentCell = f.DgStock.Rows(0).Cells("ST_BN")
            Call_(f, "DgStock_KeyDown", f.DgStock, New KeyEventArgs(Keys.Return))
        End If
        Return f
    End Function

    <Fact>
    Public Sub A_posted_purchase_return_takes_its_stock_back_and_debits_the_supplier()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = ReturnOf(m, 2)
                   Dim stid = f.KtFlex1.get_TextMatrix(1, 20)
                   Dim stock = CDbl(Scalar("select st_qty from stomas where st_id = " & stid))
                   Assert.Equal(16.0, Val(f.LblNet.Text))
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Dim no = Scalar("select rh_no from prethead where rh_sup = 'PS2SUP' order by rh_id desc")
                   Assert.False(String.IsNullOrEmpty(no), String.Join(" | ", Ui.Messages))
                   Assert.Equal(stock - 2, CDbl(Scalar("select st_qty from stomas where st_id = " & stid)))
                   Dim lvn = Scalar("select rh_levn from prethead where rh_no = '" & no & "' and rh_brcod = 'HO'")
                   Assert.Equal("16", Scalar("select le_amt from ledger where le_vtyp = '06' and le_vn = " & lvn & " and le_cod = 'PS2SUP' and le_tc = '1'"))
                   ' The debit note is shown in the report viewer.
                   Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                   Ui.Open(Of Rpt_Viewer)().Close()
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_purchase_return_line_without_a_batch_is_not_posted()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed()
                   Dim f = ReturnOf(m, 1, False)
                   Dim returns = Scalar("select count(*) from prethead")
                   Ui.AnswerYes = True
                   Try
                       f.BtnUpdate.PerformClick()
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   Assert.StartsWith("No Batch selected for PS2 SHAMPOO", Ui.LastMessage())
                   Assert.Equal(returns, Scalar("select count(*) from prethead"))
                   f.Close()
               End Sub)
    End Sub
End Class
