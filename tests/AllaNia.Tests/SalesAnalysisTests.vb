Imports allaNia

''' <summary>The sales analysis reports (Inventory > Reports): each shows the bill of three SA2 pens
''' that the program's own Billing screen makes for customer C001 by rep R01 on the working date.</summary>
Public Class SalesAnalysisTests
    ''' <summary>The pen SA2P (department SA2D, company GEN) at 10 costing 6, billed once: 3 for 30.
    ''' Returns the day of its bill.</summary>
    Private Shared Function Bill(m As Mainform) As Date
        If Q("select 1 from saldet where sd_pc = 'SA2P'").Rows.Count = 0 Then
            Account("SALES", "SALES ACCOUNT", "SA")
            Dim Srv As New DBService.DBService With {.Url = m_URL}
            For Each s In {"insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_saaccod, pm_dept, pm_cc) select 'SA2P', 'SA2 PEN', 1, 10, 'SALES', 'SA2D', 'GEN' where not exists (select 1 from promas where pm_cod = 'SA2P')",
                           "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select 'SA2P', pm_id, 'HO', 50, 6, 10, 12 from promas where pm_cod = 'SA2P' and not exists (select 1 from stomas where st_cod = 'SA2P')"}
                Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
            Next
            m.BillingToolStripMenuItem.PerformClick()
            Dim b = m.MdiChildren.OfType(Of Billing)().Last()
            b.TxtRc.Text = "R01"
            b.TxtCrCode.Text = "C001"
            Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   Dim d = Ui.Open(Of DataLoader)()
                                   If d Is Nothing OrElse Not d.Visible Then Exit Sub
                                   t.Stop()
                                   Clipboard.SetText("SA2P" & vbTab & "SA2 PEN" & vbTab & "3" & vbTab & "0" & vbTab & "10" & vbTab & "0" & vbCrLf)
                                   d.BtnPaste.PerformClick()
                                   d.BtnOk.PerformClick()
                               End Sub
            t.Start()
            b.BtnDataloader.PerformClick()
            b.ChkPrint.Checked = False
            Ui.CloseModalForms = True
            Try
                b.BtnPrint.PerformClick()
            Finally
                Ui.CloseModalForms = False
            End Try
            Ui.Until(Function() Ui.Open(Of Rpt_Viewer)() IsNot Nothing)
            Ui.Open(Of Rpt_Viewer)().Close()
            b.Close()
        End If
        Return CDate(Q("select min(sd_dt) from saldet where sd_pc = 'SA2P'").Rows(0)(0)).Date
    End Function

    ''' <summary>The row of the screen's grid whose text holds what, as its cells' texts joined by |.</summary>
    Private Shared Function RowWith(f As Form, what As String) As String
        Dim dt = CType(GridSource(f), DataTable)
        Dim r = dt.Rows.Cast(Of DataRow)().Select(Function(x) String.Join("|", x.ItemArray.Select(Function(v) Convert.ToString(v).Trim()))).FirstOrDefault(Function(x) x.Contains(what))
        Assert.True(r IsNot Nothing, what & " not in " & Dump(dt))
        Return r
    End Function

    <Fact>
    Public Sub TypewiseSales_shows_the_bill_under_Retail()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Dim d = Bill(m)
                   Dim no = Q("select max(h.sh_no) from salhead h join saldet d on d.sd_shid = h.sh_id where d.sd_pc = 'SA2P'").Rows(0)(0).ToString().Trim()
                   Dim f = OpenFrom(Of TypewiseSales)(m.TypewiseSalesReg)
                   f.DtpFr.Value = d
                   f.DtPto.Value = d
                   f.BtnOk.PerformClick()
                   Assert.StartsWith("Retail|" & no & "|", RowWith(f, "|" & no & "|"))
                   f.Close()
               End Sub)
    End Sub
End Class
