Namespace allaNia
''' <summary>
''' Combo ledger. Lists the combo packs sold between the two dates in the branch, each sale with the
''' quantity of each item of the pack that went out with it.
''' </summary>
Public Class ComboLedger
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Replaced on each OK by the first table the service returns.
    ''' </summary>
    Dim ComboDt As New DataTable

    Private Sub ComboLedger_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ComboLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab, except on a button or the grid, where Enter keeps its own
            ' meaning.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ComboLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvCombo.Width = Me.Width - 40
        DgvCombo.Height = Me.Height - 120
        ' Both dates default to today, so the first OK shows today's sales.
        DtpFr.Value = Date.Today
        DtPto.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch controls are made visible only under branch accounting, but txtBc still holds
        ' the default branch that the query uses.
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
        ' Called even when txtBc is blank; LblBc shows whatever Brnm comes back.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Comparing .Date ignores the pickers' time parts; equal dates pass and cover one day.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        ' Cleared before the fetch, so a failed call or an empty result leaves the grid empty.
        ComboDt = New DataTable
        DgvCombo.DataSource = Nothing
        Try
            DbService1.Url = m_URL
            ' Dates go as yyyy-MM-dd and the branch is trimmed; only the first table of the result
            ' is used.
            ComboDt = DbService1.fvGetCOMBOLEDGER(m_InvConstring, Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtPto.Value, "yyyy-MM-dd"), Trim(txtBc.Text), "SERVICE_USER", "SERVICE_PASSWORD").Tables(0)
        Catch ex As Exception
            ' A service error is shown and ends the run before any binding.
            MessageBox.Show(ex.Message & Environment.NewLine)
            Exit Sub
        End Try
        If ComboDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The column names below come from the service result; a name missing from it makes Item
        ' throw.
        DgvCombo.DataSource = ComboDt
        DgvCombo.EnableHeadersVisualStyles = False
        DgvCombo.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvCombo.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvCombo.Columns
            .Item("co_pmcod").HeaderText = "Combo"
            .Item("co_nm").HeaderText = "Combo Name"
            .Item("co_nm").Width = 200
            .Item("sd_dt").HeaderText = "Date"
            ' The dd/MM/yyyy format takes effect only when sd_dt comes back as a date column.
            .Item("sd_dt").DefaultCellStyle.Format = "dd/MM/yyyy"
            .Item("sd_no").HeaderText = "Bill No"
            .Item("sd_brcod").HeaderText = "Branch"
            .Item("co_qty").HeaderText = "Packs"
            .Item("cd_slno").Visible = False
            .Item("cd_pmcod").HeaderText = "Item"
            .Item("cd_nm").HeaderText = "Item Name"
            .Item("cd_nm").Width = 200
            .Item("cd_qty").HeaderText = "Item Qty"
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' A blank branch is refused here, so the query always has a branch code once validation
        ' passes.
        If Len(Trim(txtBc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        ' An unknown code cancels; LblBc is not cleared, so it keeps the previous name.
        If Brdata.BrExists = False Then
            e.Cancel = True
            Exit Sub
        End If
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
