Namespace allaNia
''' <summary>
''' Stock movement. For the products of a company, group or sub group (every product when the code
''' is empty) in the branch it shows the opening stock, receipts, issues and closing stock between
''' the two dates and the share of the stock that moved, fastest first, through
''' ClassStockReportfn.GetStockMovement.
''' </summary>
Public Class StockMovement
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Csrdatafn As New ClassStockReportfn
    Dim MovDt As New DataTable
    ''' <summary>
    ''' The kind of code sent to GetStockMovement, chosen from cmbList in BtnOk_Click.
    ''' </summary>
    Dim Opt As String

    Private Sub StockMovement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub StockMovement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub StockMovement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvMov.Width = Me.Width - 40
        ' The grid is sized from the screen's working area, leaving room for the controls above
        ' it.
        DgvMov.Height = Me.Height - 150
        DtpFr.Value = m_Sysc.AcStartDate
        DtPto.Value = Date.Today
        ' Index 0 is selected at the start, so the first run uses Opt "C" and F3 opens the
        ' m_SrchCommas search.
        cmbList.SelectedIndex = 0
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch controls are made visible only under branch accounting. A non-blank
        ' m_BranchCode fixes the branch, and a non-blank m_UserBranch disables the box.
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
        ' The branch name is looked up even when the branch controls stay hidden.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        ' The F3 search follows the same cmbList index that BtnOk_Click maps to Opt, so the code
        ' picked matches the kind sent: 1 uses m_srchgenmas, 2 uses m_srchprocat, and anything
        ' else uses m_SrchCommas.
        If e.KeyCode = Keys.F3 Then
            If cmbList.SelectedIndex = 1 Then
                Call m_srchgenmas(TxtCode)
            ElseIf cmbList.SelectedIndex = 2 Then
                Call m_srchprocat(TxtCode)
            Else
                Call m_SrchCommas(TxtCode)
            End If
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Comparing .Date ignores the time parts of the two pickers.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        ' Index 1 gives "G", index 2 gives "T", and any other index, 0 included, gives "C".
        If cmbList.SelectedIndex = 1 Then
            Opt = "G"
        ElseIf cmbList.SelectedIndex = 2 Then
            Opt = "T"
        Else
            Opt = "C"
        End If
        ' A new table and an unbound grid mean that an empty result does not leave the previous
        ' list on screen.
        MovDt = New DataTable
        DgvMov.DataSource = Nothing
        ' The opening is taken on the day before From. TxtCode is not checked here: its trimmed
        ' text is sent as it stands, even when it is blank.
        Csrdatafn.GetStockMovement(DateAdd("d", -1, DtpFr.Value), DtpFr.Value, DtPto.Value, Opt, Trim(TxtCode.Text), Trim(txtBc.Text), MovDt)
        If MovDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvMov.DataSource = MovDt
        DgvMov.EnableHeadersVisualStyles = False
        DgvMov.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvMov.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' These column names must match what GetStockMovement puts in MovDt, or .Item fails.
        With DgvMov.Columns
            .Item("pm_cod").HeaderText = "Code"
            .Item("pm_nm").HeaderText = "Description"
            .Item("pm_nm").Width = 250
            .Item("opqty").HeaderText = "Opening"
            .Item("rctqty").HeaderText = "Receipts"
            .Item("issqty").HeaderText = "Issues"
            .Item("clqty").HeaderText = "Closing"
            .Item("movper").HeaderText = "Moved %"
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    ''' <summary>
    ''' A blank or unknown branch keeps the focus in the box without a message.
    ''' </summary>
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
        ' The form is disposed straight after it closes.
        Me.Dispose()
    End Sub
End Class
End Namespace
