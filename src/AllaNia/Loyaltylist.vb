Namespace allaNia
''' <summary>
''' Loyalty > Loyalty Master List: the loyalty members made between two dates (fvGetRPTLOYALTYMAS).
''' </summary>
Public Class Loyaltylist
    ''' <summary>
    ''' M_Dt holds the member list from the last run.
    ''' </summary>
    Dim M_Dt As New DataTable

    Private Sub Loyaltylist_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Loyaltylist_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub Loyaltylist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' No is the default button, so Enter alone does not exit.
            If MsgBox("Do You Want to Exit", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Loyaltylist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
        ' Both dates start at today, so the first run lists only members made today.
        MskDtf.Value = Date.Today
        MskDtt.Value = Date.Today
    End Sub

    Private Sub Load_Details()
        DbService1.Url = m_URL
        ' The from and to dates go as yyyy-MM-dd strings. The first table returned is shown.
        M_Dt = DbService1.fvGetRPTLOYALTYMAS(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd")).Tables(0)
        ' No columns are formatted, so the grid shows whatever columns the service returns.
        GridView1.Columns.Clear()
        GridControl1.DataSource = M_Dt
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        ' Disabling OK during the call stops overlapping loads.
        BtnOk.Enabled = False
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
