Imports DevExpress.Utils

Namespace allaNia
''' <summary>
''' Job Stock Statement (Inventory > Job > Job Stock Statement): for each party and product the job
''' stock before the From date, what came in and went out up to the To date, and the closing stock,
''' for the branch (every branch when it is blank).
''' </summary>
Public Class JobStockStatement
    Dim Csrdatafn As New ClassStockReportfn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim M_Dt As New DataTable

    Private Sub JobStockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub JobStockStatement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = vbYes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub JobStockStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20 : Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15 : GridControl1.Height = Panel1.Height
        DtpFr.Value = Date.Today
        DtPto.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        Me.DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            Me.LblBc.Visible = True
            Me.txtBc.Visible = True
            Me.lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                Me.txtBc.ReadOnly = True
                Me.txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(Me.txtBc.Text, Brdata, Me.DbService1)
                Me.LblBc.Text = Brdata.Brnm
                Me.txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then Me.txtBc.Enabled = False
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable
        Csrdatafn.GetJobStockStatement(DtPto.Value, DtpFr.Value, DtPto.Value, Trim(txtBc.Text), M_Dt)
        GridControl1.DataSource = M_Dt
        Try
            For Each Col As String In New String() {"OpStock", "Inward", "Outward", "ClStock"}
                GridView1.Columns(Col).DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns(Col).DisplayFormat.FormatString = "N" + Trim(Str(m_Iqtypos))
                GridView1.Columns(Col).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns.ColumnByFieldName(Col).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName(Col).SummaryItem.DisplayFormat = "{0:n" + m_Iqtypos.ToString + "}"
            Next
            GridView1.Columns("Party").Width = 150
            GridView1.Columns("Product").Width = 200
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then Call m_SrchBranch(Me.txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        If Len(Trim(Me.txtBc.Text)) = 0 Then Exit Sub
        BrdataFn.GetBrmas(Trim(Me.txtBc.Text), Brdata, Me.DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
            Exit Sub
        End If
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
