Imports allaNia

''' <summary>The settings that went to each other's columns, loyalty dates, Redeem Point's Exit,
''' a fresh debit or credit note's first line and total, date boxes drawn empty, and the screens' boxes
''' a user must be able to click. Codes start with T49 so no other test meets them.</summary>
Public Class SettingsAndLayoutTests
    ''' <summary>What a mouse click at the middle of c reaches: the deepest visible control there.</summary>
    Private Shared Function Hit(f As Form, c As Control) As Control
        ' The middle of c is taken in screen coordinates, so each level of the walk can convert it
        ' to its own client coordinates.
        Dim p = c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2))
        Dim at As Control = f
        ' Each step asks the current control for its visible child at the point and stops when
        ' there is none. For example, a box in a panel on the form returns the box. A visible
        ' label lying over that box returns the label instead.
        Do
            Dim child = at.GetChildAtPoint(at.PointToClient(p), GetChildAtPointSkip.Invisible)
            If child Is Nothing Then Return at
            at = child
        Loop
    End Function

    ''' <summary>A user's grid line entry: the cell clicked, the text typed into its editor, Enter pressed.</summary>
    Private Shared Sub Enter(g As DataGridView, row As Integer, col As String, text As String)
        ' The cell is clicked first so the grid's own click handling runs. Enter is then pressed
        ' in the editor instead of calling EndEdit, so the screen's key handling decides where the
        ' entry goes.
        ClickCell(g, row, g.Columns(col).Index)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        Key(g.EditingControl, Keys.Enter)
    End Sub

    <Fact>
    Public Sub Settings_saved_twice_keep_free_in_bill_the_lines_to_print_and_the_printer_path()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of Settings)(m.Settings)
                       ' Index 1 is the item that must read "Yes" when the screen is reopened.
                       f.CmbFreeinBill.SelectedIndex = 1
                       TypeIn(f.TxtLinestobeprinted, "40")
                       TypeIn(f.TxtPrinterName, "/tmp/t49printer")
                       Click(f.CmdSave)
                       ' The screen is reopened and saved twice, so the values must survive being
                       ' saved back from a reloaded screen, not only the first save.
                       For i = 1 To 2
                           Dim g = OpenFrom(Of Settings)(m.Settings)
                           Assert.Equal("Yes", g.CmbFreeinBill.Text)
                           Assert.Equal("40", g.TxtLinestobeprinted.Text)
                           Assert.Equal("/tmp/t49printer", g.TxtPrinterName.Text)
                           Click(g.CmdSave)
                       Next
                       ' The program's loaded settings object must hold free-in-bill after the
                       ' saves.
                       Assert.True(m_Sysc.FreeinBilling)
                   Finally
                       CloseAll()
                       ' The columns are reset and m_Sysc is reloaded from the database even when
                       ' an assert fails, so later tests don't run with these settings.
                       Exec("update sysc set sy_pl = 0, sy_nl = 0, sy_printer = null")
                       m_SyscFn.GET_SETTINGS(m_Sysc, New DBService.DBService With {.Url = m_URL})
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_loyalty_member_without_a_wedding_date_keeps_none()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of LoyaltyMas)(m.LoyaltyMasterToolStripMenuItem)
                       ' False means the new code was accepted and the focus moved on.
                       Assert.False(TypeIn(f.TxtCode, "T49L1"))
                       f.Txtname.Text = "T49 NO DATES"
                       Assert.False(TypeIn(f.TxtBranch, "HO"))
                       Click(f.CmdSave)
                       ' Retyping the code reloads the member just saved. Both date pickers must
                       ' come back unchecked, meaning no date.
                       Call TypeIn(f.TxtCode, "T49L1")
                       Assert.Equal("T49 NO DATES", f.Txtname.Text)
                       Assert.False(f.DtpWob.Checked)
                       Assert.False(f.DtpDob.Checked)
                       Click(f.CmdSave)
                       ' concat skips NULLs, so an empty result means both the birth date and the
                       ' wedding date were stored as NULL after the second save.
                       Assert.Equal("", Scalar("select concat(lm_dob, lm_dow) from loyaltymas where lm_cod = 'T49L1'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Redeem_point_closes_by_Exit_after_an_unknown_member()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of Redeem)(m.RedeemPointToolStripMenuItem)
                       Dim before = Ui.Messages.Count
                       ' True means the mobile box kept the focus after its lookup found no
                       ' member.
                       Assert.True(TypeIn(f.TxtMobile, "T49NOBODY"))
                       ' The message may arrive after TypeIn returns, so this waits for the count
                       ' to rise.
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Member not found", Ui.LastMessage())
                       Click(f.btnexit)
                       Ui.Until(Function() Ui.Open(Of Redeem)() Is Nothing, 10)
                       ' Exit must close the screen without showing the message a second time.
                       Assert.Equal(before + 1, Ui.Messages.Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_fresh_debit_note_takes_its_first_code_on_the_first_line_and_totals_it_while_typed()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of DRNote)(m.DrNote)
                       f.TxtVou.Select()
                       Leave(f.TxtVou)
                       TypeIn(f.txtcode, "S001")
                       TypeIn(f.txtBc, "HO")
                       ' The first code typed on a fresh note must land on row 0, not on a later
                       ' line.
                       Enter(f.DgvVehicle, 0, "le_cod", "CASH")
                       Assert.Equal("CASH", Trim(RnullS(f.DgvVehicle.Rows(0).Cells("le_cod").Value)))
                       Enter(f.DgvVehicle, 0, "le_amt", "120")
                       ' The total must show 120 as soon as the amount is entered, before any
                       ' save.
                       Assert.Equal(120.0, Val(f.LblTotal.Text))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_fresh_credit_note_takes_its_first_code_on_the_first_line_and_totals_it_while_typed()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of CRNote)(m.Crnote)
                       f.TxtVou.Select()
                       Leave(f.TxtVou)
                       TypeIn(f.txtcode, "C001")
                       TypeIn(f.txtBc, "HO")
                       Enter(f.DgvVehicle, 0, "le_cod", "CASH")
                       Assert.Equal("CASH", Trim(RnullS(f.DgvVehicle.Rows(0).Cells("le_cod").Value)))
                       Enter(f.DgvVehicle, 0, "le_amt", "75")
                       Assert.Equal(75.0, Val(f.LblTotal.Text))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Location_return_shows_the_date_it_saves()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of LocReturn)(m.LocationIssueToolStripMenuItem1)
                       ' The box's text must be its value in dd/MM/yyyy form, so what the user
                       ' sees is the date that is saved.
                       Assert.Equal(Format(f.DtpOrdt.Value, "dd/MM/yyyy"), f.DtpOrdt.Text)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub The_sales_screens_boxes_and_buttons_each_take_a_click_at_their_middle()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim missed As New List(Of String)
                       ' Each sales screen is opened from its menu item and taken as the MDI child
                       ' that became active.
                       For Each item In {m.QuotationToolStripMenuItem, m.BillEditToolStripMenuItem, m.BillingToolStripMenuItem, m.DCToInvoiceToolStripMenuItem, m.JobBillingToolStripMenuItem}
                           item.PerformClick()
                           Application.DoEvents()
                           Dim f = m.ActiveMdiChild
                           Dim walk As Action(Of Control) = Nothing
                           ' The walk descends only into visible Panels and GroupBoxes. Every
                           ' visible box, combo, date picker and button met is tested with Hit.
                           walk = Sub(p As Control)
                                      For Each c As Control In p.Controls
                                          If Not c.Visible Then Continue For
                                          If TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox OrElse TypeOf c Is DateTimePicker OrElse TypeOf c Is ButtonBase Then
                                              Dim h = Hit(f, c)
                                              ' A hit on a control inside c, such as a part of a
                                              ' combo, still counts as reaching c. Any other
                                              ' control there is recorded along with its name.
                                              If h IsNot c AndAlso Not c.Contains(h) Then missed.Add(f.Name & "." & c.Name & " under " & h.Name)
                                          ElseIf TypeOf c Is Panel OrElse TypeOf c Is GroupBox Then
                                              walk(c)
                                          End If
                                      Next
                                  End Sub
                           walk(f)
                           ' Each screen is closed before the next is opened, so its controls
                           ' can't cover the next screen's.
                           CloseAll()
                       Next
                       ' All misses across the five screens are listed in the one failure message.
                       Assert.True(missed.Count = 0, String.Join("; ", missed))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DC_to_invoice_s_pending_orders_show_their_Sel_column_and_close()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Dim f = OpenFrom(Of DCtoInv)(m.DCToInvoiceToolStripMenuItem)
                       TypeIn(f.TxtCrCode, "C001")
                       Click(f.CmdCust)
                       Assert.True(f.FraPending.Visible)
                       Dim sel = f.DgvPend.GetColumnDisplayRectangle(f.DgvPend.Columns("Sel").Index, False)
                       ' A point just inside the Sel column's displayed area must belong to
                       ' DgvPend, not to another control of FraPending over it.
                       Assert.Same(f.DgvPend, f.FraPending.GetChildAtPoint(f.FraPending.PointToClient(f.DgvPend.PointToScreen(New Point(sel.X + 5, sel.Y + 5)))))
                       ' The exit button must be reachable at its middle before the click closes
                       ' the panel.
                       Assert.Same(f.BtnPexit, Hit(f, f.BtnPexit))
                       Click(f.BtnPexit)
                       Assert.False(f.FraPending.Visible)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Rental_issue_shows_the_pack_text_F8_gives_the_line()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Try
                       Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt) select 'T49CHAIR', 'T49 CHAIR', 1, 10 where not exists (select 1 from promas where pm_cod = 'T49CHAIR')")
                       ' Stock of 7 is seeded only when the product has no stock row.
                       Exec("insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp, st_dt) select pm_cod, pm_id, 'HO', 7, 5, 10, 10, now() from promas where pm_cod = 'T49CHAIR' and not exists (select 1 from stomas where st_cod = 'T49CHAIR')")
                       Dim f = OpenFrom(Of RentIssue)(m.RentalIssueToolStripMenuItem)
                       Steps.Cell(f.KtFlex1, 1, 1, "T49CHAIR")
                       Steps.Cell(f.KtFlex1, 1, 3, "2")
                       ' The keys go to the DataGridView inside KtFlex1, with row 1 made current
                       ' first.
                       Dim view = f.KtFlex1.Controls.OfType(Of DataGridView)().First()
                       f.KtFlex1.Row = 1
                       Key(view, Keys.F8)
                       Key(view, Keys.Right)
                       ' The pack text must begin with 7, the stock quantity seeded for the
                       ' product.
                       Assert.StartsWith("7 ", f.LblPack1.Text)
                       Assert.True(f.LblPack1.Visible)
                       ' The label must be visible and must be the control that a click at its
                       ' middle reaches.
                       Assert.Same(f.LblPack1, Hit(f, f.LblPack1))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
