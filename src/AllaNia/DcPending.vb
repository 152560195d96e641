' Shows a register of rows that GetDCPENDING returns for a date range and branch, in a grid
' grouped on two columns with Amount totals, and can switch the same GridControl to a per-bill
' line view built by Get_ledger. Load_Details fills the shared M_Dt table and GridV binds and
' formats it on GridView1. Get_ledger builds its own table and makes LedView the main view. Ledflg
' records which view is showing, and it steers the Ok, print and Escape handlers. Crow holds the
' focused GridView1 row, which picks the bill for the detail view. Pressing Escape in LedView goes
' back to the register.
Imports DevExpress.Utils
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports System.ComponentModel

Namespace allaNia
Public Class DcPending
    Dim Csrdata As New ClassPurchaseReport
    Dim Csrdatafn As New ClassPurchaseReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    Dim Opt As String

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Row handle of the focused GridView1 row, kept up to date by GridView1_FocusedRowChanged and
    ''' read when the Ok button opens the detail view.
    ''' </summary>
    Dim Crow As Integer
    Dim LedCode As String
    ''' <summary>
    ''' True while LedView, the per-bill detail, is the active view. Get_ledger sets it and
    ''' LedView_KeyDown clears it on Escape. The Ok, print and form Escape handlers branch on it.
    ''' </summary>
    Dim Ledflg As Boolean

    ''' <summary>
    ''' Resets only the start date to today. The end date and branch keep their values.
    ''' </summary>
    Public Sub Clearall()

        DtpFr.Value = Date.Today

    End Sub
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Form-level keys. Escape offers to close only while the register view is showing, and does
    ''' nothing here in the detail view, where LedView_KeyDown handles it. Enter acts as Tab except
    ''' on buttons and DataGridView controls.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then
                ' vbDefaultButton2 makes No the default answer, so pressing Enter at the prompt
                ' keeps the form open.
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbDefaultButton2 + vbYesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                Else
                    Exit Sub
                End If
            Else

            End If
        ElseIf e.KeyCode = Keys.Return Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                System.Windows.Forms.SendKeys.Send("{tab}")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sizes the form and grid to the primary screen's working area, then sets the branch field.
    ''' When branch accounting is on, a non-blank m_BranchCode locks the field to that branch and
    ''' shows its name, and a non-blank m_UserBranch disables the field. When it is off, the default
    ''' branch is used and the branch controls keep their designer visibility.
    ''' </summary>
    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        CmbView.SelectedIndex = 0
        ' Mrow is the row GridV focuses after binding. It is set to zero only here.
        Mrow = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True : txtBc.Visible = True : lblbr.Visible = True
            If Not (Len(Trim(m_BranchCode)) = 0) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Not (Len(Trim(m_UserBranch)) = 0) Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub
    ''' <summary>
    ''' Holds the register rows from the last Load_Details. It stays alive while the detail view is
    ''' shown, so GridV can rebind it when the user leaves the detail view.
    ''' </summary>
    Private M_Dt As New DataTable
    Private Mrow As Integer
    ''' <summary>
    ''' Fetches the register for the chosen dates and branch into a fresh M_Dt, then calls GridV to
    ''' bind and format it.
    ''' </summary>
    Private Sub Load_Details()
        Dim Dt As New DataTable
        Dt.Clear()
        ' Clearing both views' columns lets the grid rebuild them from the new table's fields when
        ' it is rebound, so no stale columns from an earlier bind survive.
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt.Clear()
        M_Dt = New DataTable

        ' Dates go to the service as yyyy/MM/dd text, for example 2024/03/05, and the branch code
        ' is trimmed.
        Csrdatafn.GetDCPENDING(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), Trim(txtBc.Text), M_Dt, DbService1)

        GridV()

    End Sub
    ''' <summary>
    ''' Binds M_Dt to the grid. Only when CmbView's first entry is selected does it switch to
    ''' GridView1 and apply formats, widths, hidden columns, sums and grouping. Any exception, such
    ''' as a missing column name, is swallowed, so the steps after the failing one are silently
    ''' skipped.
    ''' </summary>
    Private Sub GridV()
        Dim Cnt As Integer = 0

        GridControl1.DataSource = M_Dt
        Try
            If CmbView.SelectedIndex = 0 Then
                GridControl1.MainView = GridView1
                GridView1.Columns("Amount").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                ' The precision follows the global setting. For example, m_IDecpos = 2 gives the
                ' format string "N2", so 1234.5 is shown as 1,234.50.
                GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("QTY").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("QTY").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("QTY").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("QTY").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

                GridView1.Columns("Free").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("Free").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Free").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Free").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

                GridView1.Columns("TaxPer").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("TaxPer").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("TaxPer").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("TaxPer").DisplayFormat.FormatString = "N2"

                GridView1.Columns("Pack").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Pack").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Pack").DisplayFormat.FormatString = "N0"

                GridView1.Columns("Rate").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Rate").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))


                GridView1.Columns("Party").Width = 150
                GridView1.Columns("Product").Width = 150
                GridView1.Columns("Pack").Width = 50
                GridView1.Columns("UOM").Width = 50
                GridView1.Columns("EnteredBy").Visible = False

                GridView1.Columns("Rate").Visible = False
                GridView1.Columns("Free").Visible = False
                GridView1.Columns("TaxPer").Visible = False
                GridView1.Columns("Code").Visible = False


                'Grouping Summary
                Dim Gsum As New GridGroupSummaryItem()
                Gsum.FieldName = "Amount"
                Gsum.SummaryType = SummaryItemType.Sum
                ' The group sum appears in each group's footer under the Amount column, and the
                ' column footer below carries the grand total.
                Gsum.ShowInGroupColumnFooter = GridView1.Columns("Amount")
                Gsum.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Clear()
                GridView1.GroupSummary.Add(Gsum)
                'Footer Summary
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                ' Grouping is by column position, the first and third columns of whatever table
                ' GetDCPENDING returned, so a change in that column order changes the grouping.
                GridView1.Columns(0).GroupIndex = 0
                GridView1.Columns(2).GroupIndex = 1
                GridView1.ExpandAllGroups()
                GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
                GridView1.FocusedRowHandle = Mrow
                GridView1.Focus()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' In the detail state, the Ok button rebuilds the detail for the Id of the row at Crow.
    ''' Otherwise it reloads the register. The button is disabled during the work so a second click
    ''' cannot start it again.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim writer = New StringWriter
        Dim dt As New DataTable
        BtnOk.Enabled = False
        If Ledflg = True Then
            Get_ledger(rnull(GridView1.GetRowCellValue(Crow, "Id")))
            BtnOk.Enabled = True
        Else
            Load_Details()
            BtnOk.Enabled = True
        End If
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A blank branch passes without a lookup. An unknown code cancels validation, which keeps
    ''' focus in the field. A known code shows the branch name. Lookup exceptions are swallowed, so
    ''' the field is accepted.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Dispose after Close also frees the form's controls, so this instance cannot be shown again.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows zero as a blank cell in the listed columns. Matching uses each column's Name, not its
    ''' field name, so a column without one of these names keeps its zeros.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.Name = "colAmount" Or e.Column.Name = "colDiscount" Or e.Column.Name = "colTax" Or e.Column.Name = "colAddAmt" Or e.Column.Name = "colLess" Or e.Column.Name = "colExpense" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub
    ''' <summary>
    ''' Print preview covers whichever view is active, with the firm name over a title. In register
    ''' mode the title carries the date range, for example "DC Register from 01/04/2024 To
    ''' 30/04/2024".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Ledflg = True Then
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & ControlChars.CrLf & " Detailed DC Register of Bill No. " & LedCode
            LedView.ShowRibbonPrintPreview()
        Else
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & ControlChars.CrLf & "DC Register from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            GridView1.ShowRibbonPrintPreview()
        End If

    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub LedView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            If e.Column.Name = "colAmount" Or e.Column.Name = "colTax" Or e.Column.Name = "colDiscount" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the line detail of one bill and makes LedView the grid's main view. Every row
    ''' returned by GetPurchaseregdet becomes one row of M_DT3, numbered from 1. Each row gets its
    ''' share of the bill-level charges. Any exception is swallowed, which can leave the grid partly
    ''' set up.
    ''' </summary>
    Private Sub Get_ledger(ByVal code As Double)
        Try
            Dim dt As New DataTable
            Dim ds As New DataSet

            ' Set before any work, so Ledflg stays True even if the fetch or formatting fails
            ' afterwards.
            Ledflg = True
            Dim M_DT2 As New DataTable
            Dim M_DT3 As New DataTable
            Dim AddPer As Double = 0
            Dim AddAmt As Double = 0
            Dim i As Integer = 0
            Dim Look As Integer


            ' Column order matters: Rows.Add below fills values by position, and the grouping
            ' later uses index 1, GRN.
            M_DT3 = New DataTable
            M_DT3.Columns.Add(New DataColumn("SlNo", GetType(String)))

            M_DT3.Columns.Add(New DataColumn("GRN", GetType(String)))
            M_DT3.Columns.Add(New DataColumn("Barcode", GetType(String)))
            M_DT3.Columns.Add(New DataColumn("Product", GetType(String)))
            M_DT3.Columns.Add(New DataColumn("BuyRate", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("SellingRate", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("MRP", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("Cost", GetType(Double)))

            M_DT3.Columns.Add(New DataColumn("Qty", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("Pack", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("UOM", GetType(String)))
            M_DT3.Columns.Add(New DataColumn("Amount", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("Discount", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("Tax", GetType(Double)))

            M_DT3.Columns.Add(New DataColumn("Free", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("Repl", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("Short", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("Batch", GetType(String)))
            M_DT3.Columns.Add(New DataColumn("Additions", GetType(Double)))
            M_DT3.Columns.Add(New DataColumn("AddPercentage", GetType(Double)))

            Csrdatafn.GetPurchaseregdet(code, M_DT2, Trim(txtBc.Text), DbService1)
            Dim t As Double
            Dim T1 As Double
            Dim Add As Double

            For Each dr As DataRow In M_DT2.Rows

                ' t is the header net after discount. T1 is that net plus additions, freight and
                ' expenses, minus less.
                t = rnull(dr.Item("rh_tot")) - rnull(dr.Item("rh_disamt"))
                T1 = rnull(dr.Item("rh_tot")) + rnull(dr.Item("rh_add")) - rnull(dr.Item("rh_less")) - rnull(dr.Item("rh_disamt")) + rnull(dr.Item("rh_fri")) + rnull(dr.Item("rh_exp"))
                ' Spreads the header charges over lines in proportion to each line's net amount. A
                ' zero t falls back to dividing by 1. Worked example: tot 1000, disamt 100, add
                ' 50, fri 20, exp 30, less 0 give t = 900 and T1 = 1000. A line with amt 300 and
                ' disamt 30 has net 270, so Add = 1000/900 × 270 = 300.
                Add = (T1 / IIf(t = 0, 1, t)) * (rnull(dr.Item("rd_AMT")) - (rnull(dr.Item("rd_disamt"))))
                ' Continuing the example, AddAmt = 300 − 270 = 30, and AddPer below becomes 30 /
                ' 100 × 100 = 30, the line's 270/900 share.
                AddAmt = Add - (rnull(dr.Item("rd_AMT")) - (rnull(dr.Item("rd_disamt"))))
                ' AddPer is this line's share of the net header charges (T1 - t), as a percent.
                ' When T1 equals t there are no charges to share, so AddPer is 0.
                AddPer = IIf(T1 = t, 0, (AddAmt / (T1 - t)) * 100)

                i = i + 1
                ' Qty is stored in packs, the raw quantity divided by the pack size. For example,
                ' rd_qty 24 with rd_bun 12 gives 2.
                M_DT3.Rows.Add(i, RnullS(dr.Item("RD_GRN")), RnullS(dr.Item("PM_BARCODE")), RnullS(dr.Item("pm_nm")), rnull(dr.Item("rd_prt")), rnull(dr.Item("rd_srt")), rnull(dr.Item("rd_mrp")), rnull(dr.Item("rd_nrt")), rnull(dr.Item("rd_qty")) / rnull(dr.Item("RD_BUN")), rnull(dr.Item("rd_bun")), RnullS(dr.Item("rd_unp")), rnull(dr.Item("rd_amt")), rnull(dr.Item("rd_disamt")), rnull(dr.Item("rd_taxamt")), rnull(dr.Item("rd_frq")), rnull(dr.Item("rd_repl")), rnull(dr.Item("rd_sho")), RnullS(dr.Item("rd_bn")), AddAmt, AddPer)


            Next
            Look = 0
            ' Clearing the columns before binding makes LedView build them from M_DT3's fields.
            ' The Columns(name) lookups that follow depend on those field names.
            LedView.Columns.Clear()
            GridControl1.DataSource = M_DT3
            GridControl1.MainView = LedView

            LedView.Columns("Free").Visible = False
            LedView.Columns("Additions").Visible = False
            LedView.Columns("AddPercentage").Visible = False

            LedView.Columns("Repl").Visible = False
            LedView.Columns("Short").Visible = False
            LedView.Columns("Batch").Visible = False
            LedView.Columns("SellingRate").Visible = False
            LedView.Columns("MRP").Visible = False


            LedView.Columns("Product").Width = 200

            LedView.Columns("Qty").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Free").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Free").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Free").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Repl").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Repl").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Repl").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Short").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Short").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Short").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far


            LedView.Columns("BuyRate").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("BuyRate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("BuyRate").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far


            LedView.Columns("SellingRate").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("SellingRate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("SellingRate").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Pack").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Amount").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Discount").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Tax").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Cost").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Cost").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Cost").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("Additions").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("Additions").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Additions").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

            LedView.Columns("AddPercentage").DisplayFormat.FormatType = FormatType.Numeric
            LedView.Columns("AddPercentage").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("AddPercentage").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far


            LedView.OptionsPrint.RtfPageHeader = m_sFirm & ControlChars.CrLf & "Purchase Register Detailed of Bill No. " & LedCode


            ' The group footers show sums of Amount, Discount and Tax for each GRN group. The
            ' column footers show the bill totals, with Amount labelled "Total:".
            Dim Gsum As New GridGroupSummaryItem()
            Gsum.FieldName = "Amount"
            Gsum.SummaryType = SummaryItemType.Sum
            Gsum.ShowInGroupColumnFooter = LedView.Columns("Amount")
            Gsum.DisplayFormat = "Total {0:n" & m_IDecpos.ToString & "}"
            LedView.GroupSummary.Clear()
            LedView.GroupSummary.Add(Gsum)
            'Footer Summary
            LedView.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            LedView.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"

            Dim Gsum1 As New GridGroupSummaryItem()
            Gsum1.FieldName = "Discount"
            Gsum1.SummaryType = SummaryItemType.Sum
            Gsum1.ShowInGroupColumnFooter = LedView.Columns("Discount")
            Gsum1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            LedView.GroupSummary.Add(Gsum1)
            'Footer Summary
            LedView.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            LedView.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            Dim Gsum2 As New GridGroupSummaryItem()
            Gsum2.FieldName = "Tax"
            Gsum2.SummaryType = SummaryItemType.Sum
            Gsum2.ShowInGroupColumnFooter = LedView.Columns("Tax")
            Gsum2.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            LedView.GroupSummary.Add(Gsum2)
            'Footer Summary
            LedView.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            LedView.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

            ' Groups by GRN, the second column of M_DT3, and expands every group so all lines are
            ' visible.
            LedView.Columns(1).GroupIndex = 0
            LedView.ExpandAllGroups()


        Catch ex As Exception
        End Try

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
    ''' <summary>
    ''' Escape in the detail view clears Ledflg and calls GridV, which rebinds the kept M_Dt and
    ''' restores GridView1 as the register view.
    ''' </summary>
    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            Ledflg = False
            GridView1.ExpandAllGroups()
            GridV()
            GridView1.Focus()
        Else

        End If



    End Sub

    ''' <summary>
    ''' Styles the detail view's even rows with a light gray background and midnight-blue text, so
    ''' alternate lines stand out.
    ''' </summary>
    Private Sub LedView_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles LedView.RowStyle
        LedView.OptionsView.EnableAppearanceEvenRow = True
        LedView.Appearance.EvenRow.BackColor = Color.LightGray
        LedView.Appearance.EvenRow.ForeColor = Color.MidnightBlue

    End Sub
End Class

End Namespace
