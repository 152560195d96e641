Imports allaNia

''' <summary>The job imports: Job Import Stock In and Stock Out through the screens Mainform
''' opens, logged in as ADMIN, with pending lines the test writes through the program's client.</summary>
Public Class JobImportTests
    ''' <summary>Runs a statement of literal values made by the test through the program's client.</summary>
    Private Shared Sub Exec(sql As String)
        ' Each statement is checked with Assert.True with the SQL as its message, so a failed
        ' insert or delete stops the test at once.
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Assert.True(Srv.fbUPDAquery(m_Constring, sql, "QUERY_USER", "QUERY_PASSWORD"), sql)
    End Sub

    Private Shared Sub Party()
        ' Makes the party account, and makes product T20JP only when it is missing, with both
        ' pm_nm and pm_hnm set, since the stock-in grid shows PM_HNM.
        Account("T20J1", "T20 JOB PARTY", "SD")
        If Rows("select pm_cod from promas where pm_cod = 'T20JP'").Count = 0 Then
            Exec("insert into promas (pm_cod, pm_nm, pm_hnm) values ('T20JP', 'T20 JOB ITEM', 'T20 JOB ITEM')")
        End If
    End Sub

    ''' <summary>The rows of the grid's table whose Vou.No is vn, in Sno order.</summary>
    Private Shared Function Lines(g As DataGridView, col As String, vn As Integer) As DataRow()
        ' Filters the grid's bound DataTable on the voucher column. For example, col AP and vn
        ' 92001 give the filter AP_VN = 92001, sorted by AP_SLNO. Other vouchers in the pending
        ' tables are left out, so leftovers from other runs don't upset the counts. The grid must
        ' be bound to a DataTable.
        Return CType(g.DataSource, DataTable).Select(col & "_VN = " & vn, col & "_SLNO")
    End Function

    <Fact>
    Public Sub Stock_in_lists_its_pending_lines_and_converts_the_ticked_one()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Try
                       Party()
                       ' Old rows of voucher 92001 are cleared first, so only the two lines
                       ' inserted next are counted.
                       Exec("delete from jobimportpending where ap_vn = 92001")
                       Exec("insert into jobimportpending (ap_vn, ap_dt, ap_slno, ap_accod, ap_pmcod, ap_purity, ap_inqty, ap_aqty, ap_qty100, ap_usr) values " &
                            "(92001, '2024-04-02', 1, 'T20J1', 'T20JP', 0.916, 10, 9.957, 9.16, 'ADMIN'), (92001, '2024-04-02', 2, 'T20J1', 'T20JP', 0.75, 5, 4.076, 3.75, 'ADMIN')")
                       Dim f = OpenFrom(Of JobImport)(m.JobImportStockInToolStripMenuItem)
                       Dim r = Lines(f.DgvItem, "AP", 92001)
                       Assert.Equal(2, r.Length)
                       Assert.Equal("T20 JOB PARTY", Trim(CStr(r(0)("AC_NM"))))
                       Assert.Equal("T20 JOB ITEM", Trim(CStr(r(0)("PM_HNM"))))
                       Assert.Equal(10.0, CDbl(r(0)("AP_INQTY")))
                       Assert.True(CBool(r(0)("Sel")))
                       r(1)("Sel") = False
                       ' AnswerYes makes the confirm prompt answer yes. It is reset in the Finally
                       ' so other tests get the default answer.
                       Ui.AnswerYes = True
                       f.BtnConvert.PerformClick()
                       Assert.Equal("1", Scalar("select ap_flg from jobimportpending where ap_vn = 92001 and ap_slno = 1"))
                       Assert.Equal("ADMIN", Scalar("select ap_cvusr from jobimportpending where ap_vn = 92001 and ap_slno = 1"))
                       Assert.Equal("0", Scalar("select ap_flg from jobimportpending where ap_vn = 92001 and ap_slno = 2"))
                       r = Lines(f.DgvItem, "AP", 92001)
                       Assert.Equal(1, r.Length)
                       Assert.Equal(2, CInt(r(0)("AP_SLNO")))
                   Finally
                       Ui.AnswerYes = False
                       CloseAll()
                       ' The test's voucher is deleted whether or not the asserts passed.
                       Exec("delete from jobimportpending where ap_vn = 92001")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Stock_out_lists_its_pending_lines_and_converts_the_ticked_one()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Try
                       Party()
                       ' Old rows of voucher 92002 are cleared first, so only the two lines
                       ' inserted next are listed.
                       Exec("delete from jobimportdetail where ad_vn = 92002")
                       Exec("insert into jobimportdetail (ad_vn, ad_dt, ad_slno, ad_accod, ad_pmcod, ad_qty, ad_usr) values " &
                            "(92002, '2024-04-03', 1, 'T20J1', 'T20JP', 7, 'ADMIN'), (92002, '2024-04-03', 2, 'T20J1', 'T20JP', 3, 'ADMIN')")
                       Dim f = OpenFrom(Of JobImportOutward)(m.JobImportStockOutToolStripMenuItem)
                       Dim r = Lines(f.DgvItem, "AD", 92002)
                       Assert.Equal(2, r.Length)
                       Assert.Equal("T20 JOB PARTY", Trim(CStr(r(0)("AC_NM"))))
                       Assert.Equal(7.0, CDbl(r(0)("AD_QTY")))
                       r(0)("Sel") = False
                       Ui.AnswerYes = True
                       f.BtnConvert.PerformClick()
                       Assert.Equal("0", Scalar("select ad_flg from jobimportdetail where ad_vn = 92002 and ad_slno = 1"))
                       Assert.Equal("1", Scalar("select ad_flg from jobimportdetail where ad_vn = 92002 and ad_slno = 2"))
                       r = Lines(f.DgvItem, "AD", 92002)
                       Assert.Equal(1, r.Length)
                       Assert.Equal(1, CInt(r(0)("AD_SLNO")))
                   Finally
                       Ui.AnswerYes = False
                       CloseAll()
                       Exec("delete from jobimportdetail where ad_vn = 92002")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Convert_not_confirmed_converts_nothing()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Try
                       Party()
                       Exec("delete from jobimportpending where ap_vn = 92003")
                       Exec("insert into jobimportpending (ap_vn, ap_dt, ap_slno, ap_accod, ap_pmcod, ap_inqty, ap_usr) values (92003, '2024-04-04', 1, 'T20J1', 'T20JP', 1, 'ADMIN')")
                       Dim f = OpenFrom(Of JobImport)(m.JobImportStockInToolStripMenuItem)
                       Assert.Equal(1, Lines(f.DgvItem, "AP", 92003).Length)
                       ' AnswerYes is left False here, so the prompt is declined. The message
                       ' count is read first, and Ui.Until waits for the prompt to be recorded.
                       Dim before = Ui.Messages.Count
                       f.BtnConvert.PerformClick()
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Confirm", Ui.LastMessage())
                       ' Nothing is converted: the flag stays 0 and the line is still listed.
                       Assert.Equal("0", Scalar("select ap_flg from jobimportpending where ap_vn = 92003"))
                       Assert.Equal(1, Lines(f.DgvItem, "AP", 92003).Length)
                   Finally
                       CloseAll()
                       Exec("delete from jobimportpending where ap_vn = 92003")
                   End Try
               End Sub)
    End Sub
End Class
