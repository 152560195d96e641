Imports DevExpress.XtraGrid
Namespace allaNia
''' <summary>
''' Profit and loss account of a branch, for a period or cumulative to the To date: the expenditure
''' and income accounts by group on their sides, with the Net Profit or Net Loss that balances them.
''' </summary>
Public Class PNLNew

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Pdt is rebuilt on every Ok click and bound to the grid as its data source.
    ''' </summary>
    Private Pdt As New DataTable

    Private Sub PNLNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub PNLNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
                Return
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Then
                Return
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    Private Sub PNLNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form fills the screen's working area. The panel is made slightly smaller, and the
        ' grid fills the panel.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Width - 20
        Panel1.Height = Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' The period defaults to the span from the accounting start date to today.
        MskDtf.Value = m_Sysc.AcStartDate
        MskDtt.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' Branch controls appear only with branch accounting. Otherwise the default branch is used
        ' without being shown.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A fixed branch code locks the box to that branch and shows its name.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim ds As New DataSet
        BtnOk.Enabled = False
        Pdt = New DataTable
        Pdt.Columns.Add(New DataColumn("Side", GetType(String)))
        Pdt.Columns.Add(New DataColumn("Group", GetType(String)))
        Pdt.Columns.Add(New DataColumn("A/C Head", GetType(String)))
        Pdt.Columns.Add(New DataColumn("Amount", GetType(Double)))
        DbService1.Url = m_URL
        ' The cumulative flag is sent as 1 or 0 and the dates as yyyy-MM-dd text. The From date is
        ' sent even when the cumulative option hides it.
        ds = DbService1.fvGetPNL(m_Constring, IIf(ChkCum.Checked, 1, 0), Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), txtBc.Text, "")
        For Each drow As DataRow In ds.Tables(0).Rows
            ' Side "1" holds the debit balances, "2" the credit ones and the result that balances them.
            If RnullS(drow.Item("t_tc")) = "2" Then
                Pdt.Rows.Add("Income", RnullS(drow.Item("t_lgnm")), RnullS(drow.Item("t_ldes")), rnull(drow.Item("t_lamt")))
            Else
                Pdt.Rows.Add("Expenditure", RnullS(drow.Item("t_lgnm")), RnullS(drow.Item("t_ldes")), rnull(drow.Item("t_lamt")))
            End If
        Next
        ' Columns and group summaries are cleared first, so running the report again does not add
        ' a second summary.
        GridView1.Columns.Clear()
        GridView1.GroupSummary.Clear()
        GridControl1.DataSource = Pdt
        GridControl1.MainView = GridView1
        Dim svi As GridGroupSummaryItem = New GridGroupSummaryItem()
        svi.FieldName = "Amount"
        svi.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ' The summary uses m_IDecpos decimals. For example, a value of 2 gives "{0:n2}", so 1234.5
        ' shows as 1,234.50.
        svi.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        svi.ShowInGroupColumnFooter = GridView1.Columns.Item("Amount")
        GridView1.GroupSummary.Add(svi)
        GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Str puts a leading space before a positive number, and Trim removes it. For example, 2
        ' becomes "N2".
        GridView1.Columns("Amount").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("A/C Head").Width = 300
        GridView1.Columns("Group").Width = 200
        ' Grouping by Side splits the rows into Expenditure and Income groups, each totalled by
        ' the summary above.
        GridView1.Columns("Side").GroupIndex = 0
        GridView1.ExpandAllGroups()
        GridView1.Focus()
        BtnOk.Enabled = True
    End Sub

    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            ' Rows are picked out by their trimmed head text. Only the exact texts "Net Profit"
            ' and "Net Loss" are coloured.
            If Trim(RnullS(GridView1.GetRowCellValue(e.RowHandle, "A/C Head"))) = "Net Profit" Then
                e.Appearance.ForeColor = Color.Green
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            ElseIf Trim(RnullS(GridView1.GetRowCellValue(e.RowHandle, "A/C Head"))) = "Net Loss" Then
                e.Appearance.ForeColor = Color.Red
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Profit And Loss Account from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        ' For a cumulative report, this header replaces the period header, because the From date
        ' does not apply.
        If ChkCum.Checked Then
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Profit And Loss Account as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        End If
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search for this box.
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank branch is accepted without a lookup and sent to the report as blank.
            If Len(Trim(txtBc.Text)) = 0 Then
                Return
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            ' An unknown code keeps focus in the box, and the label keeps its previous name.
            If Not Brdata.BrExists Then
                e.Cancel = True
                Return
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch
        End Try
    End Sub

    Private Sub ChkCum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCum.CheckedChanged
        ' A cumulative report runs up to the To date, so the From date and its label are hidden.
        If ChkCum.Checked = True Then
            LblDtf.Visible = False
            MskDtf.Visible = False
        Else
            LblDtf.Visible = True
            MskDtf.Visible = True
        End If
    End Sub
End Class
End Namespace
