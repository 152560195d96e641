Namespace allaNia
''' <summary>
''' Opens the user's POS counter with its opening cash (POSNEW shows it when counter closing is on
''' and the user has no open counter); CounterClose later closes it.
''' </summary>
Public Class CounterOpen
    Dim Csrdatafn As New ClassSalesReportfn
    Dim Vdt As New DataTable

    Private Sub CounterOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUserID.Text = m_LogedinUser
        TxtOpb.Text = ""
    End Sub

    Private Sub BtnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        If Not IsNumeric(Trim(TxtOpb.Text)) Then
            MsgBox("Opening Cash Not Entered")
            TxtOpb.Focus()
            Exit Sub
        End If
        Call Csrdatafn.OPENCOUNTER(Trim(txtUserID.Text), My.Computer.Name, Val(TxtOpb.Text))
        ' The counter just opened gives m_couid, which POSNEW's bills and CounterClose use.
        Call Csrdatafn.GetCounterOpen(Trim(txtUserID.Text), Vdt)
        If Vdt.Rows.Count > 0 Then
            m_couid = rnull(Vdt.Rows(0)("ct_id"))
        End If
        Me.Close()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
