' Shows a profit-centre income and expense report for a date range and branch, fetched through a
' web service and displayed in one DevExpress grid control that switches between two views.
' Generate either loads a summary through Getproincexpsummary into M_Dt for GridView1
' (Load_Details, then GridV), or, when ChkDet is checked, a detailed list through Getproincexp
' into LedView (Get_ledger). Ledflg records which view is showing. It decides what Escape does and
' which view is printed. Both views group on their first column, sum Income and Expense, and show
' zero amounts as blank.
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraGrid
Imports DevExpress.Data.Helpers
Imports System.IO

Namespace allaNia
Public Class ProIncExp
    Dim Csrdata As New ClassPurchaseReport
    Dim Csrdatafn As New ClassPurchaseReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Crow As Integer
    Dim LedCode As String
    ''' <summary>
    ''' True while the detailed view is showing. Get_ledger sets it; Generate in summary mode and
    ''' Escape in the detailed view clear it.
    ''' </summary>
    Dim Ledflg As Boolean
    ''' <summary>
    ''' Resets only the start date to today; the end date keeps its value.
    ''' </summary>
    Public Sub Clearall()
        DtpFr.Value = Date.Today

    End Sub
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Runs on every activation, so the form is maximized again each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub


    ''' <summary>
    ''' Escape asks before closing only while the summary view is showing; in the detailed view
    ''' Escape is left to LedView_KeyDown. Enter acts like Tab except on buttons and grids, where it
    ''' keeps its own meaning.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                Else
                End If
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Return
            Else
                ' Sends a Tab keystroke so focus moves to the next control in tab order.
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sizes the panel and grid to the screen's working area and selects view 0, which is the only
    ''' view GridV formats.
    ''' </summary>
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        CmbView.SelectedIndex = 0
        Mrow = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' With branch accounting on, the branch fields are shown. A fixed m_BranchCode locks the
        ' box and fills in the branch name, and a set m_UserBranch disables the box entirely.
        If m_Sysc.BranchAccounting = True Then

            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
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
    ''' <summary>
    ''' Summary table, filled by Load_Details and bound by GridV; it is kept so Escape from the
    ''' detailed view can show the summary again without a new fetch.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Row handle GridV focuses after binding; it is set to 0 on load, so the first row gets focus.
    ''' </summary>
    Dim Mrow As Integer
    ''' <summary>
    ''' Clears the columns of both views so the grid builds new columns from the new table instead
    ''' of keeping stale ones. Dates go to the service as year/month/day strings with four, two and
    ''' two digits.
    ''' </summary>
    Private Sub Load_Details()

        Dim df As New DataTable
        df.Clear()

        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt.Clear()
        M_Dt = New DataTable

        Csrdatafn.Getproincexpsummary(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), Trim(txtBc.Text), M_Dt, DbService1)
        GridV()

    End Sub


    ''' <summary>
    ''' Binds M_Dt and, only when view 0 is selected, formats it. Columns are looked up by the field
    ''' names Income, Expense and ProfitCentre. If one is missing, the exception is swallowed and
    ''' formatting stops at that point.
    ''' </summary>
    Private Sub GridV()
        Dim V As Integer = 0

        GridControl1.DataSource = M_Dt

        Try
            If CmbView.SelectedIndex = 0 Then
                GridControl1.MainView = GridView1
                GridView1.Columns("Income").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("Income").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Income").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                ' Builds a numeric format from the decimal-place setting. Str adds a leading
                ' space, so Trim is needed: with m_IDecpos 2 this gives "N2", and 1234.5 shows as
                ' 1,234.50.
                GridView1.Columns("Income").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("Expense").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("Expense").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("Income").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Income").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Expense").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Expense").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ProfitCentre").Width = 150

                ' Clearing first keeps repeated calls, such as after each Escape, from stacking
                ' duplicate group footers.
                GridView1.GroupSummary.Clear()
                Dim summaryItem As GridGroupSummaryItem = New GridGroupSummaryItem()
                summaryItem.FieldName = "Income"
                summaryItem.SummaryType = SummaryItemType.Sum


                summaryItem.ShowInGroupColumnFooter = GridView1.Columns("Income")
                ' Group footer format; with m_IDecpos 2 it becomes "{0:n2}".
                summaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString + "}"
                GridView1.GroupSummary.Add(summaryItem)
                ' The column's own SummaryItem is the total footer for the whole view, separate
                ' from the per-group footers.
                GridView1.Columns.ColumnByFieldName("Income").SummaryItem.SummaryType = SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Income").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString + "}"

                Dim summaryItem1 As GridGroupSummaryItem = New GridGroupSummaryItem()
                summaryItem.FieldName = "Income"
                summaryItem1.FieldName = "Expense"
                summaryItem1.SummaryType = SummaryItemType.Sum


                summaryItem1.ShowInGroupColumnFooter = GridView1.Columns("Expense")
                summaryItem1.DisplayFormat = "{0:n" & m_IDecpos.ToString + "}"
                GridView1.GroupSummary.Add(summaryItem1)
                GridView1.Columns.ColumnByFieldName("Expense").SummaryItem.SummaryType = SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Expense").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString + "}"
                ' Groups by whatever column comes first in M_Dt, then expands every group so all
                ' rows are visible.
                GridView1.Columns(0).GroupIndex = 0
                GridView1.ExpandAllGroups()


                GridView1.Appearance.GroupPanel.BackColor = Color.Yellow


                GridView1.FocusedRowHandle = Mrow

                GridView1.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim writer = New StringWriter()
        Dim df As New DataTable
        ' Disabled while loading so a second click cannot start another fetch; it is re-enabled
        ' after either path returns.
        BtnOk.Enabled = False
        If ChkDet.Checked = True Then
            Get_ledger()
            BtnOk.Enabled = True
        Else
            Ledflg = False
            Load_Details()
            BtnOk.Enabled = True
        End If
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search, which fills txtBc.
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' An empty code is accepted. An unknown code cancels validation, which keeps focus in the box.
    ''' A known code shows its name.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        ' Dispose follows Close so the form's resources are released at once.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Columns are matched by their Name, not their field name. Values that rnull turns into zero
    ''' are shown blank to keep the report uncluttered.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try

            If e.Column.Name = "colIncome" Or e.Column.Name = "colIncome" Or e.Column.Name = "colExpense" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

    ''' <summary>
    ''' Previews whichever view is showing. The header is the firm name and the date range in
    ''' day/month/year, and it overrides any header set earlier.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If Ledflg = True Then
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Profit Centrewise Report from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            LedView.ShowRibbonPrintPreview()
        Else
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Profit Centrewise Report from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            GridView1.ShowRibbonPrintPreview()
        End If
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    ''' <summary>
    ''' Same blanking as the summary view, with a Tax column added.
    ''' </summary>
    Private Sub LedView_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try

            If e.Column.Name = "colExpense" Or e.Column.Name = "colTax" Or e.Column.Name = "colIncome" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the detailed rows into a local table, switches the grid to LedView and formats it.
    ''' Unlike GridV, it does not check CmbView and has no exception handler.
    ''' </summary>
    Private Sub Get_ledger()
        Dim df As New DataTable
        Dim ds As New DataSet
        Ledflg = True
        Csrdatafn.Getproincexp(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), Trim(txtBc.Text), df, DbService1)
        Dim V As Integer = 0

        LedView.Columns.Clear()
        GridControl1.DataSource = df
        GridControl1.MainView = LedView



        LedView.Columns("ProfitCentre").Width = 200
        LedView.Columns("Expense").DisplayFormat.FormatType = FormatType.Numeric
        LedView.Columns("Expense").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Expense").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Income").DisplayFormat.FormatType = FormatType.Numeric
        LedView.Columns("Income").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Income").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Income").DisplayFormat.FormatType = FormatType.Numeric
        LedView.Columns("Income").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Income").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        ' Button1 replaces this header before printing.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Profit Centere Report Detailed of Bill No. " & LedCode

        LedView.GroupSummary.Clear()
        Dim summaryItem1 As GridGroupSummaryItem = New GridGroupSummaryItem()
        summaryItem1.FieldName = "Expense"
        summaryItem1.SummaryType = SummaryItemType.Sum


        summaryItem1.ShowInGroupColumnFooter = LedView.Columns("Expense")
        ' Expense group footers carry a "Total" label, while Income footers show only the number.
        summaryItem1.DisplayFormat = "Total {0:n" & m_IDecpos.ToString + "}"
        LedView.GroupSummary.Add(summaryItem1)
        LedView.Columns.ColumnByFieldName("Expense").SummaryItem.SummaryType = SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Expense").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString + "}"

        Dim summaryItem2 As GridGroupSummaryItem = New GridGroupSummaryItem()

        summaryItem2.FieldName = "Income"
        summaryItem2.SummaryType = SummaryItemType.Sum

        summaryItem2.ShowInGroupColumnFooter = LedView.Columns("Income")
        summaryItem2.DisplayFormat = "{0:n" & m_IDecpos.ToString + "}"
        LedView.GroupSummary.Add(summaryItem2)
        LedView.Columns.ColumnByFieldName("Income").SummaryItem.SummaryType = SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Income").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString + "}"

        ' Groups by the first column of the detailed table and expands every group.
        LedView.Columns(0).GroupIndex = 0
        LedView.ExpandAllGroups()
    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Stores the focused row handle of the summary view.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Escape goes back to the summary. It clears Ledflg, so the next Escape on the form asks to
    ''' exit, and rebinds the last summary through GridV without a new fetch.
    ''' </summary>
    Private Sub LedView_KeyDown(sender As Object, e As KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            Ledflg = False

            GridView1.ExpandAllGroups()
            GridV()

            GridView1.Focus()

        Else

        End If

    End Sub

End Class
End Namespace
