Namespace allaNia
''' <summary>
''' Consolidated PO. For the products of a company (or every product), the sales between the two
''' dates, the stock and the pending purchase orders of the branch or of every branch, the sales of
''' the current and past months and the quantity to order for the buffer days, through fvRPTPOANALYSIS.
''' </summary>
Public Class PoAnalysis
    ''' <summary>
    ''' Builds a product ordering analysis for one branch or all branches. Load works as in the
    ''' pending order form: the form fills the working area, the dates start at today and the branch
    ''' name is shown, with the branch box locked under branch accounting when a branch is set.
    ''' BtnOk_Click derives month ranges from the To date and passes them, with the day count and
    ''' the filters, to fvRPTPOANALYSIS. It then binds the first returned table to DgvPo and
    ''' relabels its columns.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Replaced on every query and holds only the first table of the service result.
    ''' </summary>
    Dim PoDt As New DataTable

    Private Sub PoAnalysis_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub PoAnalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub PoAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvPo.Width = Me.Width - 40
        DgvPo.Height = Me.Height - 120
        DtpFr.Value = Date.Today
        DtPto.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A set branch code overrides the default and takes the box out of the tab order.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If DtpFr.Value.Date > DtPto.Value.Date Then
            MsgBox("From date is after the To date", MsgBoxStyle.OkOnly)
            DtpFr.Focus()
            Exit Sub
        End If
        ' Every month range is derived from the To date. For a To date in May, Lms1 is April 1 to
        ' April 30, Lms2 is March, and the current-month range runs from May 1 to the To date.
        Dim Bdt As Date = DtPto.Value.Date
        Dim Lms1dtf As Date = DateSerial(Bdt.Year, Bdt.Month, 1).AddMonths(-1)
        Dim Lms1dtt As Date = LastDayInMonth(Lms1dtf)
        Dim Lms2dtf As Date = Lms1dtf.AddMonths(-1)
        PoDt = New DataTable
        ' The grid is unbound before the call, so a failure or an empty result leaves it blank.
        DgvPo.DataSource = Nothing
        Try
            DbService1.Url = m_URL
            ' The day count is 0 when both dates are equal. Val gives 0 for a non-numeric TxtInto.
            ' A checked ChkAll sends an empty branch. The 3, 6 and 12 month ranges all end on
            ' Lms1dtt and start 2, 5 and 11 months before Lms1dtf, so they cover whole months
            ' before the To date's month. For a May To date, the 3-month range is February to
            ' April.
            PoDt = DbService1.fvRPTPOANALYSIS(m_Constring, Format(DtpFr.Value, "yyyy-MM-dd"), IIf(ChkAll.Checked, "", Trim(txtBc.Text)), Format(DtPto.Value, "yyyy-MM-dd"),
                DateDiff(DateInterval.Day, DtpFr.Value, DtPto.Value), Val(TxtInto.Text), IIf(ChkPro.Checked, 1, 0),
                Format(Lms1dtf, "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"), Format(Lms2dtf, "yyyy-MM-dd"), Format(LastDayInMonth(Lms2dtf), "yyyy-MM-dd"),
                Format(DateSerial(Bdt.Year, Bdt.Month, 1), "yyyy-MM-dd"), Format(Bdt, "yyyy-MM-dd"), Format(Lms1dtf.AddMonths(-2), "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"),
                Format(Lms1dtf.AddMonths(-5), "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"), Format(Lms1dtf.AddMonths(-11), "yyyy-MM-dd"), Format(Lms1dtt, "yyyy-MM-dd"),
                0, Trim(TxtCode.Text)).Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
        ' An empty result stops here, before any column is looked up.
        If PoDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DgvPo.DataSource = PoDt
        DgvPo.EnableHeadersVisualStyles = False
        DgvPo.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPo.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Columns are found by name, so the service table must include every field named here.
        With DgvPo.Columns
            .Item("pm_cod").HeaderText = "Code"
            .Item("pm_nm").HeaderText = "Description"
            .Item("pm_nm").Width = 250
            .Item("pm_un").HeaderText = "Packing"
            .Item("sq").HeaderText = "Sales"
            .Item("stk").HeaderText = "Stock"
            .Item("po").HeaderText = "Pending PO"
            .Item("cms").HeaderText = "CMS"
            .Item("lms1").HeaderText = "LMS1"
            .Item("lms2").HeaderText = "LMS2"
            .Item("lms3").HeaderText = "3 Months"
            .Item("lms6").HeaderText = "6 Months"
            .Item("lms12").HeaderText = "12 Months"
            .Item("qty").HeaderText = "To Order"
        End With
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' An empty code keeps focus in the box, and so does an unknown branch below.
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
