' Shows customerwise sales for a chosen date range and branch in one DevExpress grid, and lets the
' user drill into the lines of a single bill and come back. Load sizes the form and settles the
' branch box; Show (BtnOk) runs Load_Details, which fills M_Dt through Csrdatafn.Getcussales, and
' GridV then binds it to GridView1, grouped on its first two columns with summed money columns.
' Enter on a data row stores Mrow, LedCode and LedId and calls Get_ledger, which swaps the same
' GridControl1 to LedView and sets Ledflg. Escape in LedView clears Ledflg and rebuilds the list
' through GridV. Ledflg decides what Show, Print and the form's Escape key do.
Imports System.Data.SqlClient
Imports DevExpress
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Drawing
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports System.Convert
Imports System.IO
Imports System.Web.Mail
Namespace allaNia
Public Class CussalesNew
    ''' <summary>
    ''' Report helpers: the sales pair fills the customer list and the purchase pair fills a bill's
    ''' detail lines.
    ''' </summary>
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim Detdata As New ClassPurchaseReport
    Dim DetdataFn As New ClassPurchaseReportfn
    Private ListDt As New DataTable
    Private ListString As String
    Private Opt As String

    ''' <summary>
    ''' Branch record and its loader, used to check the branch code and show its name in LblBc.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Handle of the focused GridView1 row, kept by FocusedRowChanged. Group rows have negative
    ''' handles, so it may not point at a data row.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Bill number of the drilled-into row, used only in print headers.
    ''' </summary>
    Dim LedCode As String
    ''' <summary>
    ''' Id of the drilled-into bill, passed to Get_ledger again when Show is pressed in detail mode.
    ''' </summary>
    Dim LedId As Double
    ''' <summary>
    ''' True while the grid shows LedView (one bill's lines) and False while it shows the customer
    ''' list.
    ''' </summary>
    Dim Ledflg As Boolean
    ''' <summary>
    ''' Customer list rows. This table stays filled while the detail view is shown, so Escape can
    ''' restore the list without querying again.
    ''' </summary>
    Private M_Dt As New DataTable
    ''' <summary>
    ''' Row handle to focus after GridV rebinds the list, so the user returns to the bill they
    ''' opened. It starts at 0 on load.
    ''' </summary>
    Dim Mrow As Integer

    ''' <summary>
    ''' Resets only the From date to today. The To date keeps its current value.
    ''' </summary>
    Public Sub Clearall()
        DtpFr.Value = System.DateTime.Today
    End Sub
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is maximized again each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Dim b As Boolean

        ' Escape only offers to close while the list is shown. In detail mode this handler does
        ' nothing, and LedView_KeyDown handles Escape instead.
        If e.KeyCode = Keys.Escape = True Then
            If Ledflg = False Then
                ' DefaultButton2 makes No the default, so a second Escape or Enter press does not
                ' close the form by accident.
                b = MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes
                If b = True Then
                    Me.Close()
                Else
                End If
            Else

            End If
        ElseIf e.KeyCode = Keys.Enter = True Then
            ' Buttons and DataGridView keep Enter for their own action. For any other control,
            ' Enter is turned into Tab to move to the next field.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Return
            End If
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fits the form to the working area and sizes the panel and grid to match. For example, a
        ' 1366x728 area gives a panel 1346 wide and 578 high, and a grid 1331 wide.
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150

        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height

        ' Index 0 is the only view that GridV formats. Any other index leaves the grid bound but
        ' unformatted.
        CmbView.SelectedIndex = 0
        Mrow = 0
        Call Clearall()


        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""

        DbService1.Url = m_URL

        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A nonzero length converts to True, so a code of only spaces counts as no branch.
            If Len(Trim(m_BranchCode)) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                ' A fixed branch is locked into the box, and its name is loaded at once because
                ' Validating will not run for a read-only field the user never edits.
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If

            ' A user tied to a branch cannot change the branch box at all.
            If Len(Trim(m_UserBranch)) Then
                txtBc.Enabled = False
            End If
        Else
            ' Without branch accounting the branch controls keep their designer visibility and the
            ' default branch is used.
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    Private Sub Load_Details()

        Dim Getdb As New DataTable
        ' M_Dt is replaced rather than reused, so columns from an earlier result cannot stay
        ' behind. Columns are cleared on both views so they are rebuilt from the new table.
        Getdb.Clear()
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt.Clear()
        M_Dt = New DataTable
        ' The dates come from the pickers' text, so CDate must be able to parse that text in the
        ' current culture. The trimmed branch code limits the rows.
        Csrdatafn.Getcussales(CDate(Trim(DtpFr.Text)), CDate(Trim(DtPto.Text)), M_Dt, Trim(txtBc.Text))
        GridV()
    End Sub
    Private Sub GridV()
        Dim savecolmn As Integer = 0

        ' The data source is set before the view is chosen so that the columns named below exist
        ' when they are formatted.
        GridControl1.DataSource = M_Dt

        ' Any missing column name throws here, and the empty Catch stops the rest of the setup
        ' without a message. The grid keeps whatever formatting was already applied.
        Try
            If CmbView.SelectedIndex = 0 Then

                GridControl1.MainView = Me.GridView1
                GridView1.Columns("Net").DisplayFormat.FormatType = Utils.FormatType.Numeric
                GridView1.Columns("Net").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Net").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                ' Str puts a leading space before positive numbers, and Trim removes it. With
                ' m_IDecpos = 2 this gives "N2", so 1234.5 shows as 1,234.50.
                GridView1.Columns("Net").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("Amount").DisplayFormat.FormatType = Utils.FormatType.Numeric
                GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("OtherAmount").DisplayFormat.FormatType = Utils.FormatType.Numeric
                GridView1.Columns("OtherAmount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("OtherAmount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("OtherAmount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("Discount").DisplayFormat.FormatType = Utils.FormatType.Numeric
                GridView1.Columns("Tax").DisplayFormat.FormatType = Utils.FormatType.Numeric
                GridView1.Columns("CashDiscount").DisplayFormat.FormatType = Utils.FormatType.Numeric

                GridView1.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("CashDiscount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("Net").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Net").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Discount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("Tax").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("CashDiscount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                GridView1.Columns("CashDiscount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

                GridView1.Columns("Party").Width = 250

                ' These columns are hidden but still summed below, so their totals can appear if a
                ' user shows them again.
                GridView1.Columns("Tax").Visible = False
                GridView1.Columns("Discount").Visible = False
                GridView1.Columns("OtherAmount").Visible = False
                GridView1.Columns("Id").Visible = False
                GridView1.Columns("LPO").Visible = False
                GridView1.Columns("LpoDate").Visible = False

                ' Group summaries are cleared first because GridV runs again on every Show and
                ' every Escape from detail, and the items would otherwise pile up.
                GridView1.GroupSummary.Clear()

                ' Each group item sums its field within a group and shows the sum under that
                ' column in the group footer. The column SummaryItem holds the same sum over all
                ' rows.
                Dim Gsi1 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                Gsi1.FieldName = "Net"
                Gsi1.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Gsi1.ShowInGroupColumnFooter = GridView1.Columns("Net")
                Gsi1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                GridView1.GroupSummary.Add(Gsi1)
                GridView1.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                Dim Gsi2 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                Gsi2.FieldName = "Discount"
                Gsi2.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Gsi2.ShowInGroupColumnFooter = GridView1.Columns("Discount")
                Gsi2.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                GridView1.GroupSummary.Add(Gsi2)
                GridView1.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


                Dim Gsi3 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                Gsi3.FieldName = "Tax"
                Gsi3.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Gsi3.ShowInGroupColumnFooter = GridView1.Columns("Tax")
                Gsi3.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                GridView1.GroupSummary.Add(Gsi3)
                GridView1.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


                Dim Gsi4 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                Gsi4.FieldName = "CashDiscount"
                Gsi4.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Gsi4.ShowInGroupColumnFooter = GridView1.Columns("CashDiscount")
                Gsi4.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                GridView1.GroupSummary.Add(Gsi4)
                GridView1.Columns.ColumnByFieldName("CashDiscount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("CashDiscount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                Dim Gsi5 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                Gsi5.FieldName = "Amount"
                Gsi5.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Gsi5.ShowInGroupColumnFooter = GridView1.Columns("Amount")
                Gsi5.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Add(Gsi5)
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                Dim Gsi6 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                Gsi6.FieldName = "OtherAmount"
                Gsi6.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Gsi6.ShowInGroupColumnFooter = GridView1.Columns("OtherAmount")
                Gsi6.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Add(Gsi6)
                GridView1.Columns.ColumnByFieldName("OtherAmount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("OtherAmount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                ' Groups by whatever the first and second columns of the Getcussales result are,
                ' nested in that order.
                GridView1.Columns(0).GroupIndex = 0
                GridView1.Columns(1).GroupIndex = 1

                ' Groups are expanded so every bill row is visible at once, and so Mrow can point
                ' at a visible data row.
                GridView1.ExpandAllGroups()
                GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
                ' Returns focus to the bill last opened. On first load this is 0.
                GridView1.FocusedRowHandle = Mrow

                Me.GridView1.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim sstream As New StringWriter

        Dim Getdb As New DataTable

        ' The button is disabled while the query and grid setup run, so a second click cannot
        ' start another load.
        BtnOk.Enabled = False
        ' In detail mode Show reloads the same bill by LedId and does not reload the customer
        ' list.
        If Ledflg = True Then
            Call Get_ledger(LedId)
            BtnOk.Enabled = True
            Exit Sub
        End If
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search through m_SrchBranch, passing the branch box. Errors
                ' from the search are ignored.
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty branch is accepted without a lookup, so LblBc keeps its old text.
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                ' An unknown code cancels validation, which keeps focus in the box until a valid
                ' or empty code is entered.
                e.Cancel = True
                Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch
        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click


        ' The form is disposed right after closing, so it cannot be shown again.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText

        Try
            ' Matches on designer column names, such as colNet. A money cell whose value rnull
            ' turns into 0 is shown blank instead of 0.00, and the stored value is unchanged.
            If e.Column.Name = "colAmount" Or e.Column.Name = "colTax" Or e.Column.Name = "colDiscount" Or e.Column.Name = "colNet" Or e.Column.Name = "colOtherAmount" Or e.Column.Name = "colCashDiscount" Then
                If (rnull(e.Value) = 0) Then
                    e.DisplayText = ""
                End If
            End If

        Catch ex As Exception
            Exit Try
        End Try
    End Sub

    Private Sub txtBc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Ledflg = True Then
            ' The header is the firm name, a line break, then the title. In detail mode the title
            ' names the bill from LedCode, and otherwise it names the date range in dd/MM/yyyy
            ' form.
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & " Detailed customerwise Sales of Bill No. " & LedCode
            LedView.ShowRibbonPrintPreview()
        Else
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Customerwise Sales from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            GridView1.ShowRibbonPrintPreview()
        End If

    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub
    Private Sub LedView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText

        Try
            ' Only Amount, Tax and Discount are blanked on zero in the detail view. Net, Rate and
            ' the quantity columns still show zeros.
            If e.Column.Name = "colAmount" Or e.Column.Name = "colTax" Or e.Column.Name = "colDiscount" Then

                If (rnull(e.Value) = 0) Then
                    e.DisplayText = ""
                End If
            End If

        Catch ex As Exception
            Exit Try
        End Try
    End Sub
    ''' <summary>
    ''' Receives the bill Id taken from the list's Id column, not the bill number. It sets Ledflg
    ''' before loading, so Show and Print act in detail mode even if the load fails.
    ''' </summary>
    Private Sub Get_ledger(ByVal code As Double)
        Dim savecolmn As Integer
        Dim Getdb As New DataTable
        Dim ds As New DataSet

        Ledflg = True

        ' Fetches the bill's lines for the trimmed branch into a fresh table. That table is bound
        ' directly and not kept in a field.
        DetdataFn.GetSalesregdet(code, Getdb, Trim(txtBc.Text), DbService1)
        savecolmn = 0
        ' Clearing the columns first lets LedView rebuild them from the new table when it becomes
        ' the main view.
        LedView.Columns.Clear()
        GridControl1.DataSource = Getdb
        GridControl1.MainView = Me.LedView


        ' Unlike GridV, this setup has no Try, so a missing column name here raises an error to
        ' the caller.
        LedView.Columns("Free").Visible = False
        LedView.Columns("Code").Visible = False

        LedView.Columns("Product").Width = 200
        LedView.Columns("Qty").DisplayFormat.FormatType = Utils.FormatType.Numeric
        ' Qty and Pack use m_Iqtypos decimals, and money columns use m_Idecpos. For example, with
        ' m_Iqtypos = 3 a quantity of 2 shows as 2.000.
        LedView.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Rate").DisplayFormat.FormatType = Utils.FormatType.Numeric
        LedView.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_Idecpos))
        LedView.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Pack").DisplayFormat.FormatType = Utils.FormatType.Numeric
        LedView.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Amount").DisplayFormat.FormatType = Utils.FormatType.Numeric
        LedView.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Discount").DisplayFormat.FormatType = Utils.FormatType.Numeric
        LedView.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_Idecpos))
        LedView.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Tax").DisplayFormat.FormatType = Utils.FormatType.Numeric
        LedView.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_Idecpos))
        LedView.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        LedView.Columns("Net").DisplayFormat.FormatType = Utils.FormatType.Numeric
        LedView.Columns("Net").DisplayFormat.FormatString = "N" & Trim(Str(m_Idecpos))
        LedView.Columns("Net").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        ' Button1 overwrites this header before previewing in detail mode, so it only applies to
        ' other printing of LedView.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm & Chr(13) & Chr(10) & "Sales Return Register" & " Detailed" & " of Bill No. " & LedCode

        LedView.GroupSummary.Clear()

        Dim Gsi7 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
        Gsi7.FieldName = "Amount"
        Gsi7.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Gsi7.ShowInGroupColumnFooter = LedView.Columns("Amount")
        ' Only the Amount totals carry a Total label. The group footer reads "Total", and the
        ' overall total reads "Total:".
        Gsi7.DisplayFormat = "Total {0:n" & m_IDecpos.ToString & "}"
        LedView.GroupSummary.Add(Gsi7)
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"

        Dim Gsi11 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
        Gsi11.FieldName = "Discount"
        Gsi11.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Gsi11.ShowInGroupColumnFooter = LedView.Columns("Discount")
        Gsi11.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(Gsi11)
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim Gsi14 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
        Gsi14.FieldName = "Tax"
        Gsi14.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Gsi14.ShowInGroupColumnFooter = LedView.Columns("Tax")
        Gsi14.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(Gsi14)
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        Dim Gsi16 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
        Gsi16.FieldName = "Net"
        Gsi16.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Gsi16.ShowInGroupColumnFooter = LedView.Columns("Net")
        Gsi16.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(Gsi16)
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        ' Groups the detail lines by the first column of the returned table, and expands them so
        ' all lines are visible.
        LedView.Columns(0).GroupIndex = 0


        LedView.ExpandAllGroups()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Tracks the focused handle so the Enter handler can read the row without asking the view
        ' again.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' IsDataRow rejects group rows, so Enter on a group header only expands or collapses it
        ' and does not open a bill.
        If e.KeyCode = Keys.Enter AndAlso GridView1.IsDataRow(Crow) Then

            Mrow = Crow
            ' LedCode is kept for the print header, and LedId for reloading the bill on Show.
            LedCode = Trim(RnullS(GridView1.GetRowCellValue(Crow, "BillNo")))
            ' rnull turns the Id cell into a number. The list must therefore include the Id
            ' column, even though GridV hides it.
            LedId = rnull(GridView1.GetRowCellValue(Crow, "Id"))
            Call Get_ledger(LedId)


        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown

        ' Escape goes back to the list without a new query: GridV rebinds the M_Dt that is already
        ' loaded and focuses Mrow. Any other key is left to the view.
        If e.KeyCode = Keys.Escape Then
            Ledflg = False

            ' This expands GridView1 before GridV rebinds the data, and GridV then expands the
            ' groups again after regrouping.
            GridView1.ExpandAllGroups()
            Call GridV()
            Me.GridView1.Focus()
        Else

        End If

    End Sub

End Class
End Namespace
