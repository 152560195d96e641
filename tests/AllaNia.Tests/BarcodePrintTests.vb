' Checks the Barcode form as a logged-in ADMIN session opens it under Mainform, with each test
' inside Ui.Run. The first test inserts a product and a label layout through the program's
' DBService client, adds the product by barcode, prints, and exports the Rpt_Viewer report to a
' PDF to check its text. The second test checks that printing with no product is refused. Both
' tests close their forms in Finally.
Imports allaNia

''' <summary>Barcode Print as Mainform opens it, logged in as ADMIN.</summary>
Public Class BarcodePrintTests
    ''' <summary>Runs a statement of literal values made by the test through the program's client.</summary>
    Private Shared Sub Exec(sql As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        ' The statement doubles as the assertion message, so a failing insert or delete names
        ' itself.
        Assert.True(Srv.fbUPDAquery(m_Constring, sql, "QUERY_USER", "QUERY_PASSWORD"), sql)
    End Sub

    <Fact>
    Public Sub Labels_of_a_chosen_product_are_shown_through_the_saved_layout()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       ' The layout's fields [Product Name] and [Bar Code] are what should render
                       ' as "T15 LABEL ITEM T15BC" in the exported PDF.
                       Exec("insert into promas (pm_cod, pm_nm, pm_srt, pm_barcode) values ('T15BP', 'T15 LABEL ITEM', 42.5, 'T15BC')")
                       Exec("insert into barcodeform (b_cod, b_sno, b_status, b_col, b_f1, b_f2) values ('T15BL', 1, 'Header', 1, '[Product Name]', '[Bar Code]')")
                       ' As Mainform's Barcode Print handler opens it (that handler stays out of the build for now).
                       Dim f As New Barcode : f.MdiParent = m : f.Show()
                       Application.DoEvents()
                       f.txtcode.Text = "T15BL"
                       ' The product is looked up by its barcode T15BC, yet the grid row must
                       ' carry its code T15BP.
                       f.TxtPcode.Text = "T15BC"
                       f.TxtQty.Text = "2"
                       f.BtnAdd.PerformClick()
                       Dim dt = CType(f.DgBarcode.DataSource, DataTable)
                       Assert.Equal(1, dt.Rows.Count)
                       Assert.Equal("T15BP", CStr(dt.Rows(0)("Code")))
                       f.BtnPrint.PerformClick()
                       Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
                       Dim v = Ui.Open(Of Rpt_Viewer)()
                       Dim bar = v.CrptV.Controls.OfType(Of ToolStrip)().First()
                       Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "bc-" & Guid.NewGuid().ToString("N") & ".pdf")
                       Ui.SaveAs = file
                       ' The toolbar's Export button is found by its text, and the test then waits
                       ' until the file at SaveAs's path exists.
                       bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Export").PerformClick()
                       Ui.Until(Function() IO.File.Exists(file))
                       Dim pdf = IO.File.ReadAllText(file, Text.Encoding.ASCII)
                       Assert.Contains("T15 LABEL ITEM T15BC", pdf)
                       v.Close()
                   Finally
                       ' These deletes run even when an assertion fails, so the T15 rows never
                       ' outlive the test.
                       Exec("delete from promas where pm_cod = 'T15BP'")
                       Exec("delete from barcodeform where b_cod = 'T15BL'")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Print_with_no_product_chosen_is_refused()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       ' As Mainform's Barcode Print handler opens it (that handler stays out of the build for now).
                       Dim f As New Barcode : f.MdiParent = m : f.Show()
                       Application.DoEvents()
                       ' Counting before the click makes Until wait for a new message rather than
                       ' an earlier one.
                       Dim before = Ui.Messages.Count
                       f.BtnPrint.PerformClick()
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("No products selected", Ui.LastMessage())
                       Assert.Null(Ui.Open(Of Rpt_Viewer)())
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
