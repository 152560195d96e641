Namespace allaNia
''' <summary>
''' Bill Copy (Inventory > Transactions): a duplicate of a branch's saved sales bill, shown in the
''' report viewer as Billing's copy panel shows it (the bill layout, "DUPLICATE BILL COPY").
''' </summary>
Public Class Billcopy
    Dim Billdata As New ClassBilling
    Dim BilldataFn As New ClassBillingFn
    Dim Ada As New DataTable
    Dim Refused As String

    Private Sub Billcopy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtBrcod.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            TxtBrcod.Text = m_BranchCode
            TxtBrcod.ReadOnly = True
        End If
        CmbCtype.SelectedIndex = 0
        TxtBillno.Text = ""
        LblBdate.Text = "" : LblParty.Text = "" : LblAmt.Text = ""
    End Sub

    Private Sub Billcopy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The number box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub TxtBillno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBillno.Validating
        If ActiveControl Is btnexit Then Exit Sub
        If Len(Trim(TxtBillno.Text)) = 0 Then Refused = "" : Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a bill number already refused is refused again without another message until the
        ' box is left (the type or branch may then change).
        If Trim(TxtBillno.Text) = Refused Then e.Cancel = True : Exit Sub
        Ada = BilldataFn.RPT_BILL(Trim(TxtBillno.Text), Trim(TxtBrcod.Text), CmbCtype.SelectedIndex + 1)
        If Ada.Rows.Count > 0 Then
            Refused = ""
            LblBdate.Text = Format(Ada.Rows(0)("sh_dt"), "dd/MM/yyyy")
            LblParty.Text = Trim(RnullS(Ada.Rows(0)("sh_cucod")) & " " & RnullS(Ada.Rows(0)("sh_name")))
            LblAmt.Text = TransformN(rnull(Ada.Rows(0)("sh_net")), 12, m_IDecpos, True, "")
        Else
            Refused = Trim(TxtBillno.Text)
            MsgBox("Bill not found")
            LblBdate.Text = "" : LblParty.Text = "" : LblAmt.Text = ""
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If Len(Trim(TxtBillno.Text)) = 0 Or Ada.Rows.Count = 0 Then
            MsgBox("Bill not found")
            TxtBillno.Focus()
            Exit Sub
        End If
        Dim Crv As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Rptdoc.Load(Application.StartupPath & "\Reports\" & "BILL1.RPT")
        Rptdoc.SetDataSource(Ada)
        Rptdoc.SetParameterValue("cpy", "DUPLICATE BILL COPY")
        Rptdoc.SetParameterValue("HD", "")
        Crv.CrptV.ReportSource = Rptdoc
        Crv.Show()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
