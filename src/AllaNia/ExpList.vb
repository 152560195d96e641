Namespace allaNia
''' <summary>
''' Expiry list. Lists the batches in stock in the branch whose expiry falls between the two dates,
''' for every supplier or for one, through ClassExpFn.GetExpList.
''' </summary>
Public Class ExpList
    Dim ExpdataFn As New ClassExpFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Supdata As New ClassAcmas
    Dim SupdataFn As New ClassAcmasFn
    ''' <summary>
    ''' ExpDt holds the list last shown and is replaced by a fresh table on each OK.
    ''' </summary>
    Dim ExpDt As New DataTable

    Private Sub ExpList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ExpList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves on like Tab, except on a button or the grid, which keep Enter for
            ' themselves.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ExpList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvExp.Width = Me.Width - 40
        DgvExp.Height = Me.Height - 150
        DtpFr.Value = Date.Today
        ' The default range runs one month ahead. DateAdd keeps to the last day of a shorter
        ' month, so 31 January gives 28 or 29 February.
        DtPto.Value = DateAdd("m", 1, Date.Today)
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' With branch accounting, a fixed m_BranchCode locks the box, and a user tied to a branch
        ' cannot change it. Otherwise the default branch stays in place.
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
        ' The branch name shown at load comes from whatever code the box holds at that point.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub OptSup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptSup.CheckedChanged
        TxtSup.Enabled = OptSup.Checked
        ' Unticking clears the supplier, so a stale code is never sent along with the
        ' all-suppliers flag.
        If OptSup.Checked = False Then
            TxtSup.Text = ""
            LblSup.Text = ""
        End If
    End Sub

    Private Sub TxtSup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSup.KeyDown
        If e.KeyCode = Keys.F3 Then Call m_SrchAcmas(TxtSup, "")
    End Sub

    Private Sub TxtSup_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSup.Validating
        If Len(Trim(TxtSup.Text)) = 0 Then Exit Sub
        ' An unknown supplier code keeps focus in the box. A known one shows its name.
        SupdataFn.GetAcmas(TxtSup.Text, Supdata, DbService1)
        If Supdata.AcExists = False Then
            e.Cancel = True
        Else
            LblSup.Text = Supdata.Acnm
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Only the date parts are compared, so the same day in both boxes is accepted.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        If OptSup.Checked And Len(Trim(TxtSup.Text)) = 0 Then
            MsgBox("Enter the supplier code", MsgBoxStyle.OkOnly)
            TxtSup.Focus()
            Exit Sub
        End If
        ExpDt = New DataTable
        DgvExp.DataSource = Nothing
        ' Dates go as yyyy/MM/dd. The 1 or 0 tells GetExpList whether to keep to the supplier in
        ' TxtSup, which is blank when the option is off.
        ExpdataFn.GetExpList(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), Trim(TxtSup.Text), IIf(OptSup.Checked, 1, 0), Trim(txtBc.Text), ExpDt)
        If ExpDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvExp.DataSource = ExpDt
        DgvExp.EnableHeadersVisualStyles = False
        DgvExp.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvExp.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' The columns are addressed by name, so the table from GetExpList must carry each of them
        ' or this block throws. st_sup stays hidden because ac_nm shows the supplier's name.
        With DgvExp.Columns
            .Item("pm_cod").HeaderText = "Code"
            .Item("pm_nm").HeaderText = "Description"
            .Item("pm_nm").Width = 250
            .Item("st_brcod").HeaderText = "Branch"
            .Item("st_bn").HeaderText = "Batch"
            .Item("st_expdt").HeaderText = "Expiry"
            .Item("st_expdt").DefaultCellStyle.Format = "dd/MM/yyyy"
            .Item("st_qty").HeaderText = "Stock"
            .Item("st_prt").HeaderText = "P.Rate"
            .Item("st_mrp").HeaderText = "MRP"
            .Item("st_sup").Visible = False
            .Item("ac_nm").HeaderText = "Supplier"
            .Item("ac_nm").Width = 200
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' Unlike the supplier box, the branch box cannot be left blank or hold an unknown code.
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
