' Shows a stock difference report for one date and branch: the OK button runs Load_Details, which
' asks Csrdatafn.GetDifflistpost to fill M_Dt, and GridV then binds M_Dt to GridControl1 and
' formats and totals its quantity and value columns. Load sizes the layout and sets the branch
' code from the session values, and the branch box is checked against the branch master through
' BrdataFn.GetBrmas. Rows whose Flg column is 1 are painted green. Escape in LedView rebuilds the
' GridView1 layout through GridV, and a print button previews GridView1 under a firm-and-date
' header.
Imports System
Imports System.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.IO
Namespace allaNia
Public Class Difflist
    Dim Csrdata As New ClassPurchaseReport
    Dim Csrdatafn As New ClassPurchaseReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Focused row handle of GridView1, kept up to date by GridView1_FocusedRowChanged.
    ''' </summary>
    Dim Crow As Integer
    Dim LedCode As String
    ''' <summary>
    ''' While True, Escape on the form does not offer to exit; LedView_KeyDown sets it back to
    ''' False.
    ''' </summary>
    Dim Ledflg As Boolean
    ''' <summary>
    ''' Report rows; Load_Details replaces it with a new DataTable before each fetch so the grid
    ''' binds to a freshly filled table.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Row handle GridV focuses after binding; it is only assigned 0 at load, so the first row gets
    ''' focus.
    ''' </summary>
    Dim Mrow As Integer
    ''' <summary>
    ''' Resets the report date to today; Load calls it before the branch fields are set.
    ''' </summary>
    Public Sub Clearall()
        DtpFr.Value = Today
    End Sub
    ''' <summary>
    ''' Runs on every activation, so the form is re-maximized whenever it regains focus.
    ''' </summary>
    Private Sub StockStatement_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Escape asks before closing, with No as the default button so a stray Enter keeps the form
    ''' open; Enter acts like Tab except on a Button or DataGridView, where it keeps its normal
    ''' action.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                Else
                End If
            Else

            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                ' SendKeys moves focus to the next control in tab order, letting Enter step
                ' through the filter fields.
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub
    Private Sub SalesJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myRow0 As DataRow
        Dim myRow1 As DataRow
        ' Sizes are taken from the working area, e.g. a 1366 by 728 area gives a 1346 by 578 panel
        ' and a 1331 by 578 grid.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        CmbView.SelectedIndex = 0
        Mrow = 0
        Clearall()
        ' Default branch first; overwritten below when branch accounting is on and a session
        ' branch is set.
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' Branch controls are shown only in branch accounting mode; a non-blank m_BranchCode fixes
        ' the code and shows its name, and a non-blank m_UserBranch disables the box.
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
    ''' Clears both views' columns and unbinds the grid so GridV works on columns generated from the
    ''' new table, not from the previous result.
    ''' </summary>
    Private Sub Load_Details()
        Dim CreditorDue_DT As New DataTable
        Dim ColList As String
        Dim Tot_Value As Decimal
        CreditorDue_DT.Clear()
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt.Clear()
        M_Dt = New DataTable
        ' The date is passed as a year/month/day string with slashes, and the branch code is
        ' trimmed.
        Csrdatafn.GetDifflistpost(Format(DtpFr.Value, "yyyy/MM/dd"), Trim(txtBc.Text), M_Dt, DbService1)
        GridV()
    End Sub
    ''' <summary>
    ''' Binds M_Dt and, only for view choice 0, sets number formats, right alignment and sums by
    ''' column name; if any named column is missing, the exception is caught and the remaining setup
    ''' for that call is skipped.
    ''' </summary>
    Private Sub GridV()
        Dim i As Integer = 0
        Dim ColList As String
        GridControl1.DataSource = M_Dt
        Try
            If CmbView.SelectedIndex = 0 Then
                GridControl1.MainView = GridView1
                GridView1.Columns("BookStockValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("BookStockValue").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("BookStockValue").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                ' Str puts a leading space before a positive number and Trim removes it, so
                ' m_IDecpos 2 gives "N2" and 1234.5 shows as 1,234.50; quantity columns use
                ' m_Iqtypos the same way.
                GridView1.Columns("BookStockValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("PhyStockValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("PhyStockValue").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("PhyStockValue").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("PhyStockValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("ShortValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("ShortValue").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ShortValue").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ShortValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("BookStockQty").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("BookStockQty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("BookStockQty").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("BookStockQty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

                GridView1.Columns("PhyStockQty").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("PhyStockQty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("PhyStockQty").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("PhyStockQty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

                GridView1.Columns("ShortQty").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("ShortQty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ShortQty").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ShortQty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

                GridView1.Columns("ExcessQty").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("ExcessQty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ExcessQty").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ExcessQty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

                GridView1.Columns("ExcessValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("ExcessValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("BookStockValue").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("BookStockValue").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ExcessValue").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("ExcessValue").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Product").Width = 150

                ' Cleared first because GridV runs again on Escape from LedView; without this each
                ' rerun would add another set of group sums.
                GridView1.GroupSummary.Clear()
                ' Each of the four value columns gets a group footer sum and a column summary sum,
                ' formatted like "{0:n2}" when m_IDecpos is 2.
                Dim DiscAmount_Group As New GridGroupSummaryItem()
                DiscAmount_Group.FieldName = "PhyStockValue"
                DiscAmount_Group.SummaryType = DevExpress.Data.SummaryItemType.Sum
                DiscAmount_Group.ShowInGroupColumnFooter = GridView1.Columns("PhyStockValue")
                DiscAmount_Group.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Add(DiscAmount_Group)
                GridView1.Columns.ColumnByFieldName("PhyStockValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("PhyStockValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                Dim DiffValue_Group As New GridGroupSummaryItem()
                DiffValue_Group.FieldName = "BookStockValue"
                DiffValue_Group.SummaryType = DevExpress.Data.SummaryItemType.Sum
                DiffValue_Group.ShowInGroupColumnFooter = GridView1.Columns("BookStockValue")
                DiffValue_Group.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Add(DiffValue_Group)
                GridView1.Columns.ColumnByFieldName("BookStockValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("BookStockValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                Dim TotalAmount_Group As New GridGroupSummaryItem()
                TotalAmount_Group.FieldName = "ShortValue"
                TotalAmount_Group.SummaryType = DevExpress.Data.SummaryItemType.Sum
                TotalAmount_Group.ShowInGroupColumnFooter = GridView1.Columns("ShortValue")
                TotalAmount_Group.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Add(TotalAmount_Group)
                GridView1.Columns.ColumnByFieldName("ShortValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("ShortValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                Dim NetAmount_Group As New GridGroupSummaryItem()
                NetAmount_Group.FieldName = "ExcessValue"
                NetAmount_Group.SummaryType = DevExpress.Data.SummaryItemType.Sum
                NetAmount_Group.ShowInGroupColumnFooter = GridView1.Columns("ExcessValue")
                NetAmount_Group.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Add(NetAmount_Group)
                GridView1.Columns.ColumnByFieldName("ExcessValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("ExcessValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                ' Group panel is yellow whenever view choice 0 is configured.
                GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
                GridView1.FocusedRowHandle = Mrow
                GridView1.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A blank branch code stops here; otherwise the button stays disabled while loading and the
    ''' Finally re-enables it even if Load_Details throws.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If Trim(txtBc.Text) = "" Then
            Exit Sub
        Else
            Dim tw As StringWriter = New StringWriter()
            Dim dt_OutStanding As New DataTable
            BtnOk.Enabled = False
            Try
                Call Load_Details()
            Finally
                BtnOk.Enabled = True
            End Try
        End If
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 calls m_SrchBranch with the branch box; any error from it is swallowed.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A blank code passes validation, leaving BtnGenerate_Click to refuse it; an unknown code, or
    ''' any error, cancels validation so focus stays in the box, and the error path also clears the
    ''' branch name.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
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
            LblBc.Text = ""
            e.Cancel = True
        End Try

    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Dispose after Close releases the form's resources right away.
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Matches the column's Name property, not its field name, and shows a blank instead of
            ' zero for these columns.
            If e.Column.Name = "colAmount" Or e.Column.Name = "colDiscount" Or e.Column.Name = "colDisAmt" Or e.Column.Name = "colBonus" Or
              e.Column.Name = "colTax" Or e.Column.Name = "colOtherDiscount" Or e.Column.Name = "colAdditions" Or e.Column.Name = "colTaxAmt" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtBc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Header is the firm name, a line break, then the report title with the date as
        ' dd/MM/yyyy.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Difference Report  on " & Format(DtpFr.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub
    Private Sub LedView_CustomColumnDisplayText(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            ' Shows a blank instead of zero in LedView's excess and short columns.
            If e.Column.Name = "colExcessQty" Or e.Column.Name = "colExcessValue" Or e.Column.Name = "colShortQty" Or e.Column.Name = "colShortValue" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Records the new focused row handle in Crow.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown

    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
    Private Sub LedView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        ' Leaving LedView clears Ledflg so Escape on the form prompts again, then expands
        ' GridView1's groups and reapplies its layout through GridV before returning focus.
        If e.KeyCode = Keys.Escape Then
            Ledflg = False
            GridView1.ExpandAllGroups()
            GridV()
            GridView1.Focus()
        Else

        End If
    End Sub
    Private Sub LedView_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles LedView.RowStyle
        ' Sets view-wide even-row colors on every RowStyle call; the result is the same each time,
        ' light gray with dark blue text.
        LedView.OptionsView.EnableAppearanceEvenRow = True
        LedView.Appearance.EvenRow.BackColor = Color.LightGray
        LedView.Appearance.EvenRow.ForeColor = Color.MidnightBlue

    End Sub
    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        Try
            Dim myRow As Integer
            ' Flg 0 gives black on white and Flg 1 white on green; any other value leaves the
            ' default appearance, and errors reading the cell are swallowed.
            myRow = rnull(GridView1.GetRowCellValue(e.RowHandle, "Flg"))
            If myRow = 0 Then
                e.Appearance.BackColor = System.Drawing.Color.White
                e.Appearance.ForeColor = System.Drawing.Color.Black
            ElseIf myRow = 1 Then
                e.Appearance.BackColor = Color.Green
                e.Appearance.ForeColor = System.Drawing.Color.White
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
