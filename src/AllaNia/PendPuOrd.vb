Namespace allaNia
''' <summary>
''' Pending purchase order. Lists the lines of the branch's purchase orders dated between the two
''' dates, all, pending or approved, through ClassExpFn.GetPendPuOrd.
''' </summary>
Public Class PendPuOrd
    ''' <summary>
    ''' Lists purchase order lines for one branch over a date range. Load sizes the form to the
    ''' screen's working area, sets both dates to today, and shows the default branch's name.
    ''' BtnOk_Click checks the dates, refills OrdDt through GetPendPuOrd, binds it to DgvOrd and
    ''' relabels its columns by name. txtBc_Validating keeps focus in the branch box until the code
    ''' names a known branch.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' A new table is made on every query, so rows from an earlier run are never merged into the
    ''' new result.
    ''' </summary>
    Dim OrdDt As New DataTable
    Dim ExpdataFn As New ClassExpFn

    Private Sub PendPuOrd_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub PendPuOrd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab on input fields, but buttons and the grid keep their own Enter
            ' handling.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub PendPuOrd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size
        ' The grid follows the form size: on a 1920 by 1040 working area it is 1880 by 920.
        DgvOrd.Width = Me.Width - 40
        DgvOrd.Height = Me.Height - 120
        DtpFr.Value = Date.Today
        DtPto.Value = Date.Today
        ' The index, not the item text, is passed to GetPendPuOrd, so reordering the list items
        ' changes what is queried.
        CmbOpt.SelectedIndex = 1
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            ' With a user branch set, the box is disabled, so the code cannot be changed at all.
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        ' The name is looked up here because validation runs only after the user edits the box.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Only the date parts are compared, so equal dates give a one-day range.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        OrdDt = New DataTable
        ' Unbinding first leaves the grid empty when the query finds nothing, instead of showing
        ' the previous list.
        DgvOrd.DataSource = Nothing
        ExpdataFn.GetPendPuOrd(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), Trim(txtBc.Text), CmbOpt.SelectedIndex, OrdDt)
        If OrdDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvOrd.DataSource = OrdDt
        DgvOrd.EnableHeadersVisualStyles = False
        DgvOrd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvOrd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Each column is found by name, so a name missing from the returned table makes this block
        ' fail.
        With DgvOrd.Columns
            .Item("bi_no").HeaderText = "LPO No"
            .Item("bi_vno").Visible = False
            .Item("bi_dt").HeaderText = "Date"
            .Item("bi_dt").DefaultCellStyle.Format = "dd/MM/yyyy"
            .Item("ac_nm").HeaderText = "Supplier"
            .Item("ac_nm").Width = 200
            .Item("bi_sno").Visible = False
            .Item("bi_pmcod").HeaderText = "Code"
            .Item("pm_nm").HeaderText = "Description"
            .Item("pm_nm").Width = 250
            .Item("pm_un").HeaderText = "Packing"
            .Item("bi_qty").HeaderText = "Qty"
            .Item("bi_frq").HeaderText = "Free"
            .Item("bi_rt").HeaderText = "Rate"
            .Item("bi_amt").HeaderText = "Amount"
            ' Str puts a space before the number, hence Trim: with m_IDecpos = 2 the format is N2.
            .Item("bi_amt").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
            .Item("bi_status").HeaderText = "Status"
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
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

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
