Namespace allaNia
''' <summary>
''' Indent report. Lists the lines of the branch indents dated between the two dates, all, pending
''' or approved, of the branch or of every branch, through ClassExpFn.GetIndentReport.
''' </summary>
Public Class IndentReport
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' IndDt holds the last report result. Each OK click replaces it with a new table.
    ''' </summary>
    Dim IndDt As New DataTable
    Dim ExpdataFn As New ClassExpFn

    ''' <summary>
    ''' The form is maximized again every time it is activated, not only the first time.
    ''' </summary>
    Private Sub IndentReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub IndentReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab, except on buttons and the grid, where it keeps its
            ' normal action.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub IndentReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form takes the screen's working area. The grid is then sized 40 narrower and 120
        ' shorter than the form.
        Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvInd.Width = Me.Width - 40
        DgvInd.Height = Me.Height - 120
        DtpFr.Value = Date.Today
        DtPto.Value = Date.Today
        CmbOpt.SelectedIndex = 0
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch controls are shown only under branch accounting. A fixed m_BranchCode locks
        ' the box, and a non-blank m_UserBranch disables it.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        ' The branch name is looked up whether or not branch accounting is on.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Only the date parts are compared, so the time held by the pickers cannot trigger this
        ' check.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        ' The grid is unbound and given a new table, so columns from an earlier run never carry
        ' over.
        IndDt = New DataTable
        DgvInd.DataSource = Nothing
        ' The dates go as yyyy/MM/dd text. The option is CmbOpt's index (0 on load), and ChkAll is
        ' passed as 1 or 0.
        ExpdataFn.GetIndentReport(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), CmbOpt.SelectedIndex, Trim(txtBc.Text), IIf(ChkAll.Checked, 1, 0), IndDt)
        ' With no rows the grid stays unbound, because DataSource was set to Nothing above.
        If IndDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvInd.DataSource = IndDt
        DgvInd.EnableHeadersVisualStyles = False
        DgvInd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvInd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Each column named here must be present in the table returned by GetIndentReport.
        With DgvInd.Columns
            .Item("bi_vno").HeaderText = "Indent No"
            .Item("bi_dt").HeaderText = "Date"
            .Item("bi_dt").DefaultCellStyle.Format = "dd/MM/yyyy"
            .Item("bi_brcod").Visible = False
            .Item("br_nm").HeaderText = "Branch"
            .Item("ac_nm").HeaderText = "Supplier"
            .Item("bi_sno").Visible = False
            .Item("bi_pmcod").HeaderText = "Code"
            .Item("pm_nm").HeaderText = "Description"
            .Item("pm_nm").Width = 250
            .Item("pm_un").HeaderText = "Packing"
            .Item("bi_stk").HeaderText = "Stock"
            .Item("bi_qty").HeaderText = "Qty"
            .Item("bi_rt").HeaderText = "Rate"
            .Item("bi_value").HeaderText = "Value"
            ' Str adds a leading space that Trim removes. For example, m_IDecpos 2 gives the
            ' format "N2".
            .Item("bi_value").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
            .Item("bi_status").HeaderText = "Status"
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' A blank branch is refused here, so this report always runs for a named branch.
        If Len(Trim(txtBc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
            Exit Sub
        End If
        LblBc.Text = Brdata.Brnm
    End Sub

    ''' <summary>
    ''' The form is closed and then disposed.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
