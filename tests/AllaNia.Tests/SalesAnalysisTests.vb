Imports allaNia

''' <summary>The sales analysis reports (Inventory > Reports): each shows the bill of three SA2 pens
''' that the program's own Billing screen makes for customer SA2C by rep SA2R on the working date.</summary>
Public Class SalesAnalysisTests
    ''' <summary>The pen SA2P (department SA2D, company GEN) at 10 costing 6, billed once: 3 for 30.
    ''' Returns the day of its bill.</summary>
    Private Shared Function Bill(m As Mainform) As Date
        ' The bill is made only while no sale line of SA2P exists; later tests reuse it and only
        ' look up its day.
        If Q("select 1 from saldet where sd_pc = 'SA2P'").Rows.Count = 0 Then
            Account("SALES", "SALES ACCOUNT", "SA")
            Account("SA2C", "SA2 CUSTOMER", "SD")
            Dim Srv As New DBService.DBService With {.Url = m_URL}
            ' Each insert is skipped when its row exists. The stock holds 50 at HO, with net rate
            ' 6, sale rate 10 and MRP 12.
            For Each s In {"insert into repmas (rm_cod, rm_nm) select 'SA2R', 'SA2 REP' where not exists (select 1 from repmas where rm_cod = 'SA2R')",
                           "insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_saaccod, pm_dept, pm_cc) select 'SA2P', 'SA2 PEN', 1, 10, 'SALES', 'SA2D', 'GEN' where not exists (select 1 from promas where pm_cod = 'SA2P')",
                           "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select 'SA2P', pm_id, 'HO', 50, 6, 10, 12 from promas where pm_cod = 'SA2P' and not exists (select 1 from stomas where st_cod = 'SA2P')"}
                ' The statement itself is the failure message, naming the insert that failed.
                Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
            Next
            m.BillingToolStripMenuItem.PerformClick()
            ' The Billing screen just opened is the last Billing child of the main form.
            Dim b = m.MdiChildren.OfType(Of Billing)().Last()
            b.TxtRc.Text = "SA2R"
            b.TxtCrCode.Text = "SA2C"
            ' The timer runs before the DataLoader button is clicked and acts on the loader once
            ' it is visible, checking every 200 ms.
            Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Dim d = Ui.Open(Of DataLoader)()
                                   If d Is Nothing OrElse Not d.Visible Then Exit Sub
                                   t.Stop()
                                   ' The loader pastes one tab-separated line for SA2P with 3 in
                                   ' its third field, and OK takes that line into the bill.
                                   Clipboard.SetText("SA2P" & vbTab & "SA2 PEN" & vbTab & "3" & vbTab & "0" & vbTab & "10" & vbTab & "0" & vbCrLf)
                                   d.BtnPaste.PerformClick()
                                   d.BtnOk.PerformClick()
                               End Sub
            t.Start()
            b.BtnDataloader.PerformClick()
            b.ChkPrint.Checked = False
            ' CloseModalForms is set only around the print click, and the Finally clears it even
            ' if the click throws.
            Ui.CloseModalForms = True
            Try
                b.BtnPrint.PerformClick()
            Finally
                Ui.CloseModalForms = False
            End Try
            ' The bill counts as done once the report viewer has opened; the viewer is then closed
            ' along with the Billing screen.
            Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
            Ui.Open(Of Rpt_Viewer)().Close()
            b.Close()
        End If
        ' The earliest sale date of SA2P is the day of this bill, so every report is shown for
        ' that one day.
        Return CDate(Q("select min(sd_dt) from saldet where sd_pc = 'SA2P'").Rows(0)(0)).Date
    End Function

    ''' <summary>The row of the screen's grid whose text holds what, as its cells' texts joined by |.</summary>
    Private Shared Function RowWith(f As Form, what As String) As String
        ' The screen's grid source is read as a DataTable. Each row becomes its trimmed cell texts
        ' joined by |, and the first row that contains what is returned.
        Dim dt = CType(GridSource(f), DataTable)
        Dim r = dt.Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray.Select(Function(v) Convert.ToString(v).Trim()))).FirstOrDefault(Function(x) x.Contains(what))
        ' A missing row fails with the whole table dumped in the message.
        Assert.True(r IsNot Nothing, what & " not in " & Dump(dt))
        Return r
    End Function

    <Fact>
    Public Sub TypewiseSales_shows_the_bill_under_Retail()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim d = Bill(m)
                   ' The highest bill number among bills that carry SA2P is the one the report
                   ' must show.
                   Dim no = Q("select max(h.sh_no) from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'SA2P'").Rows(0)(0).ToString().Trim()
                   Dim f = OpenFrom(Of TypewiseSales)(m.TypewiseSalesReg)
                   f.DtpFr.Value = d
                   f.DtPto.Value = d
                   f.BtnOk.PerformClick()
                   Assert.StartsWith("Retail|" & no & "|", RowWith(f, "|" & no & "|"))
                   f.Close()
               End Sub)
    End Sub
    ''' <summary>Opens screen T from its menu item and shows the period of the bill.</summary>
    Private Shared Function Shown(Of T As Form)(m As Mainform, item As ToolStripMenuItem, d As Date, Optional before As Action(Of T) = Nothing) As T
        ' The date pickers and the OK button are read as non-public instance properties by name,
        ' so one helper serves every report screen that has DtpFr, DtPto and BtnOk.
        Dim f = OpenFrom(Of T)(item)
        Dim c = Function(n As String) f.GetType().GetProperty(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        CType(c("DtpFr"), DateTimePicker).Value = d
        CType(c("DtPto"), DateTimePicker).Value = d
        ' before runs after the dates are set and ahead of OK, so filters such as the rep code are
        ' in place when the report is built.
        If before IsNot Nothing Then before(f)
        CType(c("BtnOk"), Button).PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ProCusMthSales_shows_the_pens_sold_to_the_customer()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = Shown(Of ProCusMthSales)(m, m.ProductwiseCustomerwiseMonthwisesales, Bill(m))
                   Dim r = RowWith(f, "SA2 PEN|")
                   Assert.Contains("|SA2 CUSTOMER|", r)
                   ' The row must end with quantity 3 and value 30: the bill's 3 pens at 10 each.
                   Assert.EndsWith("|3|30", r)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Salesmanwise_sums_the_bill_of_the_rep()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = Shown(Of Salesmanwise)(m, m.SalesSummaryToolStripMenuItem, Bill(m))
                   Assert.StartsWith("SA2R|SA2 REP|1|30|", RowWith(f, "SA2R|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesmanwiseDetails_shows_the_rep_s_sales_of_the_company()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = Shown(Of SalesmanwiseDetails)(m, m.SalesManWiseSalesToolStripMenuItem, Bill(m), Sub(x) x.TxtRc.Text = "SA2R")
                   ' 3 pens sold for 30 that cost 3 × 6 = 18 leave a profit of 12. These are the
                   ' last four fields here and in the similar rows checked below.
                   Assert.Equal("SA2 REP|GENERAL|3|30|18|12", RowWith(f, "SA2 REP|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MthSalesNew_shows_the_month_of_the_rep_s_bill()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim d = Bill(m)
                   Dim f = Shown(Of MthSalesNew)(m, m.ToolStripMthsale, d, Sub(x) x.TxtRc.Text = "SA2R")
                   Assert.StartsWith(Format(d, "MMM-yyyy") & "|1|30|", RowWith(f, "|1|30|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MthSalesNew_keeps_the_focus_on_an_unknown_rep()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of MthSalesNew)(m.ToolStripMthsale)
                   Assert.True(TypeIn(f.TxtRc, "NOREP9"))
                   f.TxtRc.Text = ""
                   ' Leave returns False when the focus stays in the rep box after the unknown rep
                   ' has been cleared.
                   Assert.False(Leave(f.TxtRc))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesFlash_shows_the_product_of_the_rep()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = Shown(Of SalesFlash)(m, m.SalesFlashToolStripMenuItem, Bill(m), Sub(x)
                                                                                          x.CmbOpt.SelectedIndex = 2
                                                                                          x.TxtRc.Text = "SA2R"
                                                                                      End Sub)
                   Assert.Equal("SA2 PEN|1|3|30|18|12", RowWith(f, "SA2 PEN|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub GPProdNew_shows_the_profit_on_the_pen()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = Shown(Of GPProdNew)(m, m.ProductWiseGPToolStripMenuItem, Bill(m))
                   Assert.Equal("SA2P|SA2 PEN|3|30|18|12", RowWith(f, "SA2P|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub GPCUS_shows_the_customer_and_on_Enter_its_product()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = Shown(Of GPCUS)(m, m.CustomerWiseGPToolStripMenuItem, Bill(m))
                   Assert.Equal("SA2C|SA2 CUSTOMER|3|30|18|12", RowWith(f, "SA2C|"))
                   Dim dt = CType(GridSource(f), DataTable)
                   ' The focused row handle is taken as the SA2C row's index in the source table.
                   f.GridView1.FocusedRowHandle = dt.Rows.IndexOf(dt.Select("Code = 'SA2C'")(0))
                   Dim v = f.GridControl1.Controls.OfType(Of DataGridView)().First()
                   v.Focus()
                   ' Enter on the inner DataGridView replaces the grid's source with the
                   ' customer's products, which RowWith then reads.
                   Key(v, Keys.Enter)
                   Assert.Equal("SA2 PEN|3|30|18|12", RowWith(f, "SA2 PEN|"))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DeptwiseSales_shows_the_pen_under_its_department()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' The department filter is set before OK, so the pen appears under SA2D.
                   Dim f = Shown(Of DeptwiseSales)(m, m.DeptWiseSalesToolStripMenuItem, Bill(m), Sub(x) x.TxtDept.Text = "SA2D")
                   Assert.Equal("SA2D|SA2 PEN|3|30|18|12", RowWith(f, "SA2D|"))
                   f.Close()
               End Sub)
    End Sub
End Class
