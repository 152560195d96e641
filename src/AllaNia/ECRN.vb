Namespace allaNia
''' <summary>
''' E-Creditnote Copy (GST): the branch's sales returns of a period that have an e-invoice (their invoice
''' reference and acknowledgement numbers, ClassEinvFn.GetECRNPRINT); the chosen one is shown
''' in the credit note layout as an "E-CREDITNOTE COPY" with its IRN and acknowledgement.
''' </summary>
Public Class ECRN
    Dim EinvFn As New ClassEinvFn
    Dim BilldataFn As New ClassBillingFn
    Dim Bills As New DataTable

    Private Sub ECRN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtBrcod.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            TxtBrcod.Text = m_BranchCode
            TxtBrcod.ReadOnly = True
        End If
        DtpFrom.Value = m_Date
        DtpTo.Value = m_Date
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Bills = New DataTable
        EinvFn.GetECRNPRINT("0", Trim(TxtBrcod.Text), Format(DtpFrom.Value, "yyyy-MM-dd"), Format(DtpTo.Value, "yyyy-MM-dd"), Bills)
        DgvBills.DataSource = Bills
        If Bills.Rows.Count = 0 Then MsgBox("No E-Creditnote found")
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If DgvBills.CurrentRow Is Nothing Then MsgBox("No E-Creditnote selected") : Exit Sub
        Dim Row As DataRow = Bills.Rows(DgvBills.CurrentRow.Index)
        Dim Crv As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Rptdoc.Load(Application.StartupPath & "\Reports\" & "CREDITNOTE1.RPT")
        Rptdoc.SetDataSource(BilldataFn.RPT_SALESRETURN(RnullS(Row("sh_no")), Trim(TxtBrcod.Text), 1))
        Rptdoc.SetParameterValue("cpy", "E-CREDITNOTE COPY")
        Rptdoc.SetParameterValue("HD", "IRN " & RnullS(Row("ei_irn")) & "  Ack No " & RnullS(Row("ei_ackno")))
        Crv.CrptV.ReportSource = Rptdoc
        Crv.Show()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
