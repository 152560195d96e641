Imports allaNia

''' <summary>The Sales Order Report (Inventory > Reports > Sales Reports) over the branches' customer
''' orders (cusordhead) of the working date.</summary>
Public Class SalesOrderRegisterTests
    ''' <summary>The rows the screen's grid shows, their fields joined by "|".</summary>
    Private Shared Function Shown(f As Form) As List(Of String)
        Return CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray.Select(Function(v) Convert.ToString(v).Trim()))).ToList()
    End Function

    <Fact>
    Public Sub Sales_order_report_shows_the_pending_or_all_orders()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim f = OpenFrom(Of SalesOrderRegister)(m.salesordrpt)
                   Dim br = Trim(f.txtBc.Text)
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   ' Each entry holds an order number and its flag, split on "|": SO3P1 carries
                   ' flag N and SO3A1 carries flag A. The report is expected to show these as
                   ' Pending and Approved.
                   For Each o In {"SO3P1|N", "SO3A1|A"}
                       ' The "where not exists" guard makes the insert a no-op when the order
                       ' number is already there, so a rerun against the same database leaves one
                       ' row per order. The destination branch is the screen's own branch code,
                       ' and the order date is the working date, so both orders fall in the
                       ' report's filter.
                       Dim s = "insert into cusordhead (oh_orno, oh_orderno, oh_brcod, oh_tobrcod, oh_ordt, oh_flg) select 1, '" & o.Split("|"c)(0) & "', 'HO', '" & br & "', '" &
                           Format(m_Date, "yyyy-MM-dd") & "', '" & o.Split("|"c)(1) & "' where not exists (select 1 from cusordhead where oh_orderno = '" & o.Split("|"c)(0) & "')"
                       Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
                   Next
                   f.DtpFr.Value = m_Date
                   f.DtPto.Value = m_Date
                   f.BtnOk.PerformClick()
                   ' With the option left as the screen opens it, only the N-flagged order is
                   ' listed, and its last column reads Pending.
                   Assert.Contains(Shown(f), Function(x) x.StartsWith("SO3P1|") AndAlso x.EndsWith("|Pending"))
                   Assert.DoesNotContain(Shown(f), Function(x) x.StartsWith("SO3A1|"))
                   ' Index 2 of the option list lists orders of every flag, so both orders appear
                   ' and the A-flagged one ends in Approved.
                   f.CmbOpt.SelectedIndex = 2
                   f.BtnOk.PerformClick()
                   Assert.Contains(Shown(f), Function(x) x.StartsWith("SO3P1|"))
                   Assert.Contains(Shown(f), Function(x) x.StartsWith("SO3A1|") AndAlso x.EndsWith("|Approved"))
                   f.Close()
               End Sub)
    End Sub
End Class
