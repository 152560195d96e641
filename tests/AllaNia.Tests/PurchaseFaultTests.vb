Imports allaNia

''' <summary>Faults of the GRN entry and the purchase return register. Codes start with H2P so no other test meets them.</summary>
Public Class PurchaseFaultTests
    ''' <summary>Supplier H2PSUP and product code at buy rate 8, selling rate 10 and purchase tax ptax.</summary>
    Private Shared Sub Seed(code As String, ptax As Double)
        Account("H2PSUP", "H2P SUPPLIER", "SC")
        Account("H2PPUR", "H2P PURCHASE", "PU")
        ' The supplier's ac_typ is set to 1 on every run, but the product insert is guarded by not
        ' exists, so a rerun keeps the product as first written, whatever ptax the later call
        ' passes.
        Exec("update acmas set ac_typ = 1 where ac_cod = 'H2PSUP'",
             "insert into promas (pm_cod, pm_nm, pm_un, pm_prt, pm_srt, pm_mrp, pm_ptax, pm_puaccod, pm_ig, pm_sg, pm_cc) select '" & code & "', 'H2P ITEM " & code & "', 1, 8, 10, 12, " & ptax & ", 'H2PPUR', 'H2PG', 'H2PS', 'H2PC' where not exists (select 1 from promas where pm_cod = '" & code & "')")
    End Sub

    ''' <summary>GRN Entry opened from its menu for supplier H2PSUP and bill billno.</summary>
    Private Shared Function Grn(m As Mainform, billno As String) As Purchase
        ' The supplier is entered before the bill number, and focus moves to the grid only after
        ' both are set; DoEvents lets the focus events run before the form is returned.
        Dim f = OpenFrom(Of Purchase)(m.GRNEntryToolStripMenuItem)
        TypeIn(f.txtSupCode, "H2PSUP")
        f.txtBillNo.Text = billno
        f.KtFlex1.Controls.OfType(Of DataGridView)().First().Focus()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Clicks the GRN's data loader and, when it shows, pastes the sheet's lines and loads them.</summary>
    Private Shared Sub DataLoad(f As Purchase, lines As String)
        ' The timer is started before the loader button is clicked, so its ticks can reach the
        ' loader while that click is still being handled.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Ui.Open(Of DataLoader)()
                               ' Each tick returns early until a visible DataLoader exists.
                               If d Is Nothing OrElse Not d.Visible Then Exit Sub
                               ' The timer is stopped before the paste, so a later tick cannot
                               ' paste the lines a second time.
                               t.Stop()
                               ' The sheet's lines go through the clipboard, with a trailing line
                               ' break after the last one.
                               Clipboard.SetText(lines & vbCrLf)
                               d.BtnPaste.PerformClick()
                               d.BtnOk.PerformClick()
                           End Sub
        t.Start()
        f.BtnDataloader.PerformClick()
    End Sub

    <Fact>
    Public Sub A_GRN_line_at_3_percent_counts_once_in_the_taxable_total()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed("H2P1", 3)
                   Dim f = Grn(m, "H2P-T1")
                   Cell(f.KtFlex1, 1, 1, "H2P1")
                   ' The quantity is entered twice on purpose: at buy rate 8, five pieces give 5 ×
                   ' 8 = 40, so a second entry that added the line again would show 80.
                   Cell(f.KtFlex1, 1, 4, "5")
                   Cell(f.KtFlex1, 1, 4, "5")
                   Assert.Equal(40.0, Val(f.LblTotTxble.Text))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Selling_rates_go_to_their_own_lines_when_a_line_above_has_no_quantity()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed("H2P2", 0)
                   Seed("H2P3", 0)
                   Dim f = Grn(m, "H2P-T2")
                   ' The first line has quantity 0 and the second has 5, tab-separated in the same
                   ' field layout for both.
                   DataLoad(f, String.Join(vbTab, {"H2P2", "A", "0", "0", "8", "0", "0", "", "", "", "10", "12", "0"}) & vbCrLf &
                               String.Join(vbTab, {"H2P3", "B", "5", "0", "8", "0", "0", "", "", "", "10", "12", "0"}))
                   ' The zero-quantity line still takes grid row 1, so H2P3 must be on row 2.
                   Assert.Equal("H2P3", f.KtFlex1.get_TextMatrix(2, 1))
                   ' Row 1's column 15 is kept so the test can prove that the edit meant for row 2
                   ' leaves row 1 alone.
                   Dim first = f.KtFlex1.get_TextMatrix(1, 15)
                   f.BtnSeRate.PerformClick()
                   ' Only the line with a quantity gets a DgBarcode row, so the 15 typed into that
                   ' single row must land on grid row 2.
                   Assert.Equal(1, f.DgBarcode.Rows.Count)
                   TypeCell(f.DgBarcode, 0, "rt_srt", "15")
                   f.BtnPrint.PerformClick()
                   Assert.Equal(15.0, Val(f.KtFlex1.get_TextMatrix(2, 15)))
                   Assert.Equal(first, f.KtFlex1.get_TextMatrix(1, 15))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_GRN_line_saved_without_expiry_loads_back_without_one()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Seed("H2P4", 0)
                   ' The bill number changes from run to run, so it does not match an entry saved
                   ' by an earlier run.
                   Dim f = Grn(m, "H2P-" & (Date.Now.Ticks Mod 100000000))
                   Cell(f.KtFlex1, 1, 1, "H2P4")
                   Cell(f.KtFlex1, 1, 4, "5")
                   ' The voucher number is read before the save, so the same entry can be typed
                   ' back in and reloaded afterwards.
                   Dim vn = CInt(Val(f.txtVouNo.Text))
                   f.Btnsave.PerformClick()
                   TypeIn(f.txtVouNo, CStr(vn))
                   Assert.Equal("H2P4", f.KtFlex1.get_TextMatrix(1, 1))
                   ' After the reload, column 7 of the line must be blank.
                   Assert.Equal("", Trim(f.KtFlex1.get_TextMatrix(1, 7)))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Enter_in_the_purchase_return_register_before_Generate_does_not_fail()
        Ui.Run(Sub()
                   Dim m = Admin()
                   m.PurchaseReturnRegisterToolStripMenuItem.PerformClick()
                   Ui.Until(Function() Ui.Open(Of PurchaseRetReg)() IsNot Nothing)
                   Dim f = Ui.Open(Of PurchaseRetReg)()
                   ' Enter is pressed on the viewer before any report has been generated.
                   Key(f.RptView, Keys.Enter)
                   ' The key press must not throw, and DgvItem must stay hidden.
                   Assert.False(f.DgvItem.Visible)
                   CloseAll()
               End Sub)
    End Sub
End Class
