Imports allaNia

''' <summary>Faults of the receipt voucher and the rental issue screens, each met through the screen as
''' Mainform opens it. Codes start with H5R.</summary>
Public Class ReceiptAndRentFaultTests
    <Fact>
    Public Sub A_receipt_whose_save_fails_on_a_mistyped_cheque_date_keeps_its_lines()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of ReceiptVoucher)(m.Receipt_Voucher)
                   ' A bank receipt shows the cheque date column.
                   Assert.False(TypeIn(f.TxtCode, "BANK1"))
                   ' The number is read while its box is selected, before any line is entered.
                   f.Txtvou.Select()
                   Dim vn = Val(f.Txtvou.Text)
                   Cell(f.KtFlex1, 1, 1, "C001")
                   ' Column 4 is the cheque date, here a day that does not exist in its month;
                   ' column 5 is the amount.
                   Cell(f.KtFlex1, 1, 4, "31/02/2026")
                   Cell(f.KtFlex1, 1, 5, "700")
                   ' The message count is taken before saving, and the wait is for any new message
                   ' rather than a fixed text.
                   Dim before = Ui.Messages.Count
                   f.CmdSave.PerformClick()
                   Ui.Until(Function() Ui.Messages.Count > before)
                   ' The line, the total in two-decimal form and the Save button must all remain.
                   ' The ledger must also have no row of type '01' under the voucher's number.
                   Assert.Equal("C001", f.KtFlex1.get_TextMatrix(1, 1).Trim())
                   Assert.Equal("700.00", f.LblTotal.Text.Trim())
                   Assert.True(f.CmdSave.Enabled)
                   Assert.Equal(0, Q("select le_id from ledger where le_vtyp='01' and le_vn=" & vn).Rows.Count)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_receipt_number_whose_lookup_fails_is_not_taken_for_the_voucher_shown_before()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim shown = Steps.PostReceipt(m_Date, "C001", 135, "H5RV1")
                   Dim f = OpenFrom(Of ReceiptVoucher)(m.Receipt_Voucher)
                   ' The number the screen first offers is kept so it can be typed back after the
                   ' stored voucher is shown.
                   Dim fresh = f.Txtvou.Text
                   ' Typing the stored number loads that voucher, and its narration is what shows
                   ' it was loaded.
                   Assert.False(TypeIn(f.Txtvou, CStr(shown)))
                   Assert.Equal("T2 RECEIPT", f.TxtNar.Text)
                   f.Txtvou.Select()
                   ' Putting the offered number back and leaving the box makes the screen look it
                   ' up again.
                   f.Txtvou.Text = fresh
                   ' The service cannot be reached while the next number is looked up.
                   Dim url = m_URL
                   m_URL = "http://127.0.0.1:9/DBService.asmx"
                   Dim before = Ui.Messages.Count
                   Try
                       Assert.True(Leave(f.Txtvou))
                   Finally
                       m_URL = url
                   End Try
                   ' A message must appear, and the earlier voucher's narration and number must be
                   ' cleared rather than left on screen.
                   Assert.True(Ui.Messages.Count > before)
                   Assert.Equal("", f.TxtNar.Text)
                   Assert.Equal("", f.Txtvou.Text)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub Rental_documents_are_not_saved_when_the_picked_file_is_over_the_upload_limit()
        ' The temp file gets a new GUID in its name, so repeated or concurrent runs never share a
        ' file.
        Dim big = IO.Path.Combine(IO.Path.GetTempPath(), "h5r-lease-" & Guid.NewGuid().ToString("N") & ".pdf")
        ' A Visual Basic array bound is its last index, so this writes 4000001 zero bytes.
        IO.File.WriteAllBytes(big, New Byte(4000000) {})
        Try
            Ui.Run(Sub()
                       Dim m = Admin()
                       Dim f = OpenFrom(Of RentIssue)(m.RentalIssueToolStripMenuItem)
                       f.txtorderno.Text = "H5R2"
                       f.btndocument.PerformClick()
                       GridTyping.Type(f.Dgv, 0, "DT_DES", "LEASE")
                       ' Browse (a double click on the row's Browse button) picks the file in the open dialog.
                       Dim pick As New System.Windows.Forms.Timer With {.Interval = 200}
                       Dim seen As DateTime = Nothing
                       AddHandler pick.Tick, Sub()
                                                 Dim d = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Controls.OfType(Of Button)().Any(Function(b) b.Text = "Open"))
                                                 If d Is Nothing Then Exit Sub
                                                 ' The time the dialog is first seen is noted, and
                                                 ' nothing is typed until 2 seconds after that, so
                                                 ' the dialog can finish loading.
                                                 If seen = Nothing Then seen = DateTime.Now
                                                 If DateTime.Now - seen < TimeSpan.FromSeconds(2) Then Exit Sub
                                                 pick.Stop()
                                                 ' The last combo box that accepts typing is taken as
                                                 ' the file name box.
                                                 d.Controls.OfType(Of ComboBox)().Last(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = big
                                                 d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                             End Sub
                       pick.Start()
                       ClickCell(f.Dgv, 0, f.Dgv.Columns("DT_CMDBROWSE").Index, twice:=True)
                       ' The timer is stopped again here in case the dialog never appeared.
                       pick.Stop()
                       ' The picked path must reach the row's DT_BROWSE cell, or the size check on
                       ' saving would have nothing to test.
                       Assert.Equal(big, CStr(f.Dgv.Rows(0).Cells("DT_BROWSE").Value))
                       f.CmdDSave.PerformClick()
                       Assert.Equal("The file selected exceeds the size limit for uploads.", Ui.LastMessage())
                       Assert.Equal(0, Q("select dt_rhno from rentdocutrn where dt_rhno = 'H5R2'").Rows.Count)
                       CloseAll()
                   End Sub)
        Finally
            ' The large file is removed even when the test fails.
            IO.File.Delete(big)
        End Try
    End Sub

    <Fact>
    Public Sub Rental_documents_delete_on_the_blank_new_row_leaves_the_list_as_it_is()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of RentIssue)(m.RentalIssueToolStripMenuItem)
                   f.txtorderno.Text = "H5R1"
                   f.btndocument.PerformClick()
                   GridTyping.Type(f.Dgv, 0, "DT_DES", "ID PROOF")
                   ' The last row of the grid is its blank new row, and that is where the Delete
                   ' key is sent.
                   Dim blank = f.Dgv.Rows.Count - 1
                   Assert.True(f.Dgv.Rows(blank).IsNewRow)
                   f.Dgv.CurrentCell = f.Dgv.Rows(blank).Cells("DT_DES")
                   ' The error count is taken first, and the yes answer covers any confirmation,
                   ' so the delete would go ahead if the screen acted on it.
                   Dim errors = Ui.Errors.Count
                   Ui.AnswerYes = True
                   Try
                       Key(f.Dgv, Keys.Delete)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' No new error may be logged, and the row typed earlier must keep its
                   ' description.
                   Assert.Equal(errors, Ui.Errors.Count)
                   Assert.Equal("ID PROOF", CStr(f.Dgv.Rows(0).Cells("DT_DES").Value))
                   CloseAll()
               End Sub)
    End Sub
End Class
