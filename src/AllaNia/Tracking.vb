Namespace allaNia
''' <summary>
''' Inventory's Invoice Verification: the branch's GRNs of a period, pending verification, verified
''' or all, with their supplier's bill; Verify marks the ticked bills verified.
''' </summary>
Public Class Tracking
    Private Csrdatafn As New ClassPurchaseReportfn
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService
    Private Refused As String
    Private GrnDt As New DataTable

    Private Sub Tracking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Srv.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.ReadOnly = True
        End If
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        LblBranch.Text = Brdata.Brnm
        DtpFr.Value = m_Date
        DtPto.Value = m_Date
        CmbOpt.SelectedIndex = 0
    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBranch, "")
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        ' Mono validates the box again whenever the main window is activated, as when the message below
        ' closes: a branch already refused (an empty one too) is refused again without another message.
        If Refused IsNot Nothing AndAlso Trim(txtBranch.Text) = Refused Then e.Cancel = True : Exit Sub
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, Srv)
        If Brdata.BrExists = False Then
            Refused = Trim(txtBranch.Text)
            MsgBox("Invalid Branch")
            e.Cancel = True
            Exit Sub
        End If
        Refused = Nothing
        LblBranch.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after To date")
            DtpFr.Focus()
            Exit Sub
        End If
        Csrdatafn.GetTracking(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), CmbOpt.SelectedIndex, Trim(txtBranch.Text), GrnDt, Srv)
        ' The tick column is added before the list is bound, so the grid shows it.
        If Not GrnDt.Columns.Contains("Sel") Then GrnDt.Columns.Add(New DataColumn("Sel", GetType(Boolean)))
        For Each dr As DataRow In GrnDt.Rows
            dr("Sel") = False
        Next
        DgvGrn.DataSource = Nothing
        DgvGrn.DataSource = GrnDt
        With DgvGrn.Columns
            .Item("Sel").DisplayIndex = 0
            .Item("Sel").Width = 40
            .Item("Supplier").Width = 200
            .Item("Id").Visible = False
        End With
    End Sub

    Private Sub BtnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVerify.Click
        Dim Sw As New System.IO.StringWriter
        Dim SelDt As DataTable
        DgvGrn.EndEdit()
        SelDt = GrnDt.Clone()
        For Each dr As DataRow In GrnDt.Rows
            If CBool(dr("Sel")) Then SelDt.ImportRow(dr)
        Next
        If SelDt.Rows.Count = 0 Then
            MsgBox("No bill selected")
            Exit Sub
        End If
        If MsgBox("Verify", vbYesNo Or vbQuestion Or vbDefaultButton2) = vbNo Then Exit Sub
        SelDt.TableName = "Table"
        SelDt.WriteXml(Sw)
        Srv.Url = m_URL
        MsgBox(Srv.fsUpdateVERIFY(m_Constring, Sw.ToString, m_LogedinUser, "SERVICE_USER", "SERVICE_PASSWORD"))
        BtnOk.PerformClick()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Tracking_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The branch box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub Tracking_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
