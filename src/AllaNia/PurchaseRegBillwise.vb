Namespace allaNia
''' <summary>
''' Bill wise purchase. Lists the lines of the branch's purchase bills (GRN) between the two dates,
''' bill by bill, through ClassPurchaseReportfn.GetPurchaseregBillwise.
''' </summary>
Public Class PurchaseRegBillwise
    ''' <summary>
    ''' Keeps a branch and a date range on screen and shows the purchase rows for them in DgvPur. On
    ''' load the form fills the screen's working area, sets both dates to today and picks the branch
    ''' code, and under branch accounting it may lock the branch box. BtnOk checks the dates,
    ''' reloads RegDt through RegdataFn and binds it. txtBc_Validating accepts only a branch code
    ''' that GetBrmas reports as existing, and BrdataFn and Brdata are shared by the load and
    ''' validation steps.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim RegDt As New DataTable
    Dim RegdataFn As New ClassPurchaseReportfn

    Private Sub PurchaseRegBillwise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub PurchaseRegBillwise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab, except on buttons and the grid, which still get Enter.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub PurchaseRegBillwise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size
        ' The grid size follows the form size just set, leaving a margin for the controls around
        ' it.
        DgvPur.Width = Me.Width - 40
        DgvPur.Height = Me.Height - 120
        DtpFr.Value = Date.Today
        DtPto.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' A non-blank m_BranchCode fixes the branch and makes the box read-only. A non-blank
        ' m_UserBranch disables it. Without branch accounting, the default branch stays in the
        ' box.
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
        ' The branch name is looked up for whatever code ended up in the box, on every load.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Only the date parts are compared, so equal dates pass.
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        RegDt = New DataTable
        ' Unbinding first means an empty result leaves the grid blank instead of showing the
        ' previous run.
        DgvPur.DataSource = Nothing
        RegdataFn.GetPurchaseregBillwise(Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtPto.Value, "yyyy-MM-dd"), Trim(txtBc.Text), RegDt, DbService1)
        ' Returning here also skips the column setup below, which needs the named columns to
        ' exist.
        If RegDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvPur.DataSource = RegDt
        DgvPur.EnableHeadersVisualStyles = False
        DgvPur.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPur.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Each name below must be a column of the table GetPurchaseregBillwise returns, or the
        ' lookup throws.
        With DgvPur.Columns
            .Item("BillNo").HeaderText = "GRN"
            .Item("Party").Width = 200
            .Item("Product").Width = 250
            ' With m_IDecpos = 2, Trim(Str(2)) gives "2", so the format is "N2".
            .Item("Amount").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
            .Item("Discount").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
            .Item("Tax").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
            .Item("Net").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' Cancelling on a blank or unknown code keeps focus in the box until a valid branch is
        ' entered.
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
