' Lists cancelled bills for a date range and branch in a DevExpress grid, and lets the user apply,
' save and delete named column layouts under the "CANCELLEDRPT" key. On load the form sizes its
' panels, sets up branch entry from global settings and fills the layout list. The OK button
' fetches rows through the web service into M_Dt, and GridV binds that table and applies the
' chosen layout. GrpString is built up by the display-text handlers as group rows render, and is
' saved together with M_Dt and the view. Ledflg switches between GridView1 and the bill-detail
' view Ledview, which affects Escape, printing and regeneration.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Data

Namespace allaNia
Public Class CancelledReport
  
    Dim Detdt As New DataTable
    Dim Srv As New allaNia.DBService.DBService
    Dim Csrdata As New ClassPurchaseReport
    Dim Csrdatafn As New ClassPurchaseReportfn
    Dim ListDt As New DataTable
    ''' <summary>
    ''' GrpString is rebuilt as cells render and is passed to UPDATE_REPORTFORMAT when saving.
    ''' ListString receives the visible index of the Amount column.
    ''' </summary>
    Dim GrpString, ListString, Opt As String
    Dim Brdata As New ClassBranch
    Dim BrdataFn As New ClassBranchFn
    ''' <summary>
    ''' Focused row handle of GridView1, refreshed on every focus change.
    ''' </summary>
    Dim Crow As Integer
    Dim LedCode As String
    Dim Ledflg As Boolean
    Dim LedTyp As String
    ''' <summary>
    ''' Result table of the last Load_Details call. GridV binds it, and BtnSave passes it on, so it
    ''' must be filled before either runs.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Row handle that GridV focuses after each rebuild. It is set to 0 on load and not changed
    ''' afterwards.
    ''' </summary>
    Dim Mrow As Integer
    Dim Billdata As New ClassBilling
    Dim Billdatafn As New ClassBillingFn
    Dim Userdata As New ClassUser
    Dim UserdataFn As New ClassUserFn
    ''' <summary>
    ''' Sum of the saved column widths of the active layout. GridV resets it to 0, so 0 means the
    ''' default layout and keeps landscape printing.
    ''' </summary>
    Private Twidth = 0
    Sub Clearall()
        GrpString = ""
     
        DtpFr.Value = Date.Today
    End Sub
    Private Sub GridView1_PrintInitialize(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.PrintInitializeEventArgs) Handles GridView1.PrintInitialize


        ' The Tag flag makes these settings apply only on alternate calls. The first call sets
        ' margins and orientation and stores "Y". The next call clears the Tag and returns without
        ' changes.
        Dim ps As PrintingSystemBase = CType(e.PrintingSystem, PrintingSystemBase)

        If BtnPrint.Tag = "Y" Then
            BtnPrint.Tag = ""
            Exit Sub
        End If
        ps.PageSettings.TopMargin = 8
        ps.PageSettings.BottomMargin = 8
        ps.PageSettings.LeftMargin = 8
        ps.PageSettings.RightMargin = 8
        ps.PageSettings.Landscape = True
        ' Worked example: saved widths 150 + 100 + 120 give Twidth 370, which is below 500, so the
        ' page is portrait. Twidth 0 (default layout) or 800 stays landscape.
        If Twidth <> 0 Then
            If Twidth < 500 Then
                ps.PageSettings.Landscape = False
            End If
        End If
        BtnPrint.Tag = "Y"
    End Sub

    Private Sub StockStatement_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub


    ''' <summary>
    ''' Escape asks before closing, but only while the detail view is not shown. Enter moves focus
    ''' forward with a Tab keystroke unless a Button or DataGridView is active.
    ''' </summary>
    Private Sub BatchStock_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Var As Boolean
        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then
                Var = MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes
                If Var Then
                    Me.Close()
                    Me.Dispose()
                Else

                End If
            Else
            End If

        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            System.Windows.Forms.SendKeys.Send("{tab}")

        End If

    End Sub
    Private Sub SalesJournal_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The form fills the primary screen's working area, and the panel and grid are sized from
        ' it. For example, a working width of 1366 gives a panel width of 1331.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Dim sv As New DataSet

        Panel1.Width = Me.Width - 35
        Panel1.Height = Me.Height - 175

        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        PnlBottom.Top = Me.Height - (PnlBottom.Height + 100)

        CmbView.SelectedIndex = 0

        Mrow = 0

        ' Clearall runs before the branch fields are set, so its reset of GrpString and the start
        ' date happens first.
        Clearall()
        txtBc.Text = m_BranchCode
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' With branch accounting on, the branch controls are shown. A session branch code locks
        ' the box and shows that branch's name, and a user branch disables the box entirely.
        ' Without branch accounting, the default branch is used silently.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata)
                LblBc.Text = Brdata.Cbrname
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If

        Else
            txtBc.Text = m_DefaultBranch
        End If
        ' Only the layout list is filled here. Data is fetched when the OK button is pressed.
        Get_report()

    End Sub
    Private Sub Load_Details()
        Dim dt As New DataTable
        Dim M_DtSet As New DataSet
        dt.Clear()
        GridView1.Columns.Clear()
        Ledview.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt.Clear()
        M_Dt = New DataTable
        Srv.Url = m_URL
        ' Dates are sent as yyyy-MM-dd, and the branch code is taken from txtBc. Only the first
        ' table of the returned DataSet is used.
        M_DtSet = Srv.GetCancelledBill(m_InvConstring, Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtPto.Value, "yyyy-MM-dd"), txtBc.Text, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        M_Dt = M_DtSet.Tables(0)


        GridV()

    End Sub
    ''' <summary>
    ''' Binds M_Dt to GridView1, which becomes the grid's main view. It then formats the Amount
    ''' column, adds group and total sums, and optionally applies a saved layout. Any failure, for
    ''' example a result without an "Amount" or "Party" column, lands in the empty Catch and skips
    ''' the remaining steps.
    ''' </summary>
    Private Sub GridV()
        Dim Col As DevExpress.XtraGrid.Columns.GridColumn
        Dim Drow1 As DataRow
        Dim clmcolgrp, G_clmncolgrp, infocolgrp As GridColumn
        Dim I, k As Integer
        k = 0
        GridView1.Columns.Clear()
        Ledview.Columns.Clear()
        GridControl1.DataSource = Nothing
        GridControl1.DataSource = M_Dt
        GridControl1.MainView = GridView1
        Col = GridView1.Columns.Add
        Try
            ' Formatting runs only for the first CmbView entry. Other entries leave the freshly
            ' bound columns at their defaults.
            If CmbView.SelectedIndex = 0 Then

                GridView1.Columns.ColumnByFieldName("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns.ColumnByFieldName("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns.ColumnByFieldName("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                ' Str puts a leading space before positive numbers, and Trim removes it. With
                ' m_IDecpos 2, the format is "N2", so 1234.5 shows as 1,234.50.
                GridView1.Columns.ColumnByFieldName("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns.ColumnByFieldName("Party").Width = 150

                ' Sums Amount within each group and shows the sum under the Amount column in the
                ' group footer. The lines below add the same sum as the view's total footer.
                Dim summary1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
                summary1.FieldName = "Amount"
                summary1.SummaryType = DevExpress.Data.SummaryItemType.Sum
                summary1.ShowInGroupColumnFooter = GridView1.Columns.ColumnByFieldName("Amount")
                summary1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                GridView1.GroupSummary.Clear()
                GridView1.GroupSummary.Add(summary1)
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                GridView1.OptionsView.ColumnAutoWidth = True
                Twidth = 0
                ' For a named layout, every data column is hidden first. Then only the fields
                ' listed in the layout rows are shown, in row order, starting at VisibleIndex 1.
                If Trim(Me.CmbRpt.Text) <> "Z-Default Format" Then


                    GridView1.OptionsView.ColumnAutoWidth = False
                    GridView1.ClearGrouping()
                    For k = 0 To M_Dt.Columns.Count - 1
                        GridView1.Columns(M_Dt.Columns(k).ColumnName).Visible = False
                    Next
                    Dim S_DtSet As New DataSet
                    Srv.Url = m_URL
                    S_DtSet = Srv.Get_Reportformat(m_Constring, "CANCELLEDRPT", CmbRpt.Text)
                    I = 1
                    For Each Drow1 In S_DtSet.Tables(0).Rows
                        GridView1.Columns(RnullS(Drow1("RF_FLD"))).Visible = True
                        GridView1.Columns(RnullS(Drow1("RF_FLD"))).VisibleIndex = I


                        ' A stored width of 0 keeps the column's current width and adds nothing to
                        ' Twidth.
                        If rnull(Drow1("RF_WIDTH")) <> 0 Then
                            GridView1.Columns(RnullS(Drow1("RF_FLD"))).Width = rnull(Drow1("RF_WIDTH"))
                            Twidth += rnull(Drow1("RF_WIDTH"))

                        End If

                        ' RF_GRINDEX is stored one-based, and 0 means the column is not grouped.
                        ' For example, a stored 2 becomes GroupIndex 1.
                        If rnull(Drow1("RF_GRINDEX")) <> 0 Then
                            GridView1.Columns(RnullS(Drow1("RF_FLD"))).GroupIndex = rnull(Drow1("RF_GRINDEX")) - 1
                        End If

                        I += 1
                    Next
                   
                End If
             
                GridView1.FocusedRowHandle = Mrow
                GridView1.ExpandAllGroups()

                ' Queues a Right-arrow keystroke before the grid takes focus.
                System.Windows.Forms.SendKeys.Send("{RIGHT}")
                GridView1.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the invoice report from the bill rows returned by RPT_BILL. It uses INVOICE.RPT from
    ''' the Reports folder under the application's start path, passes the firm name and address as
    ''' parameters, and opens the viewer non-modally. Any error is swallowed, and no viewer appears.
    ''' </summary>
    Private Sub View_Bill(Billno As String, Brcod As String, Typ As Int32, Opt As String)
        Dim vno As Integer
        Try
            System.Windows.Forms.Application.DoEvents()
            Dim rptviewer As New Rpt_Viewer()
            Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim dt As DataTable
            dt = New DataTable
            dt = Billdatafn.RPT_BILL(Billno, Brcod, Typ)
            rptDoc.Load(System.Windows.Forms.Application.StartupPath & "\Reports\INVOICE.RPT")
            rptviewer.CrptV.ShowPrintButton = True
            rptDoc.SetDataSource(dt)
            rptDoc.SetParameterValue("Firmnm", Trim(m_sFirm))
            rptDoc.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
            rptviewer.CrptV.ReportSource = rptDoc
            rptviewer.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The button stays disabled while loading and is re-enabled afterwards. Ledflg decides whether
    ''' the bill detail or the whole cancelled list is reloaded. GrpString is emptied so that
    ''' grouping is recorded afresh.
    ''' </summary>
    Private Sub BtnGenerate_Click(sender As Object, e As System.EventArgs) Handles BtnOk.Click
        Dim SW As New StringWriter
        Dim dt As New DataTable
        BtnOk.Enabled = False
        GrpString = ""
        If Ledflg Then
            Get_ledger(Trim(LedCode), LedTyp)
            BtnOk.Enabled = True
        Else

            Load_Details()
            BtnOk.Enabled = True
        End If
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search, which works on txtBc.
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A blank code is accepted. An unknown branch cancels validation, which keeps focus in the
    ''' box. A known branch shows its name in LblBc.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata)
            If Not Brdata.Cbrexist Then
                e.Cancel = True
            Else
                LblBc.Text = Brdata.Cbrname
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Supplies the unbound PartyPlace column with the row's Party and Place values joined by a
    ''' space. For example, "ABC" and "Town" give "ABC Town".
    ''' </summary>
    Private Sub GridView1_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridView1.CustomUnboundColumnData
        Dim np As String
        If e.Column.FieldName = "PartyPlace" Then
            Dim FirstName As String = RnullS(GridView1.GetListSourceRowCellValue(e.ListSourceRowIndex, "Party"))
            Dim LastName As String = rnull(GridView1.GetListSourceRowCellValue(e.ListSourceRowIndex, "Place"))

            e.Value = FirstName & " " & LastName
        End If
    End Sub
    ''' <summary>
    ''' Groups PartyPlace rows by a string comparison of their values. Rows whose values compare as
    ''' 0 fall into the same group.
    ''' </summary>
    Private Sub GridView1_CustomColumnGroup(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnSortEventArgs) Handles GridView1.CustomColumnGroup
        If e.Column.FieldName = "PartyPlace" Then
            Dim value1 As String = RnullS(e.Value1)
            Dim value2 As String = RnullS(e.Value2)
            e.Handled = True
            e.Result = String.Compare(value1, value2)
        End If
    End Sub
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText

        Dim Grpstr As String = ""

        If Not e.IsForGroupRow Then

            ' GrpString holds one "|Name-GroupIndex" entry per grouped column. Non-group cells
            ' strip their column's whole "|Name-GroupIndex" entry.
            Grpstr = "|" & Replace(e.Column.Name, "col", "") & "-"

            Me.GrpString = System.Text.RegularExpressions.Regex.Replace(GrpString, System.Text.RegularExpressions.Regex.Escape(Grpstr) & "\d+", "")
        End If


        ' For a group row, the column's exact "|Name-GroupIndex" entry is removed and then
        ' appended again. Each grouped column therefore appears once, at the end. Unbound columns
        ' are keyed by FieldName and bound ones by Name, both with "col" removed. For example,
        ' colParty at index 0 gives "|Party-0".
        If e.IsForGroupRow Then
            If e.Column.UnboundType <> UnboundColumnType.Bound Then
                Grpstr = "|" & Replace(e.Column.FieldName, "col", "") & "-" & e.Column.GroupIndex
                GrpString = Replace(GrpString, Grpstr, "")
                GrpString = GrpString & Grpstr

            Else
                Grpstr = "|" & Replace(e.Column.Name, "col", "") & "-" & e.Column.GroupIndex
                GrpString = Replace(GrpString, Grpstr, "")
                GrpString = GrpString & Grpstr
            End If
        End If


        Try
            ' A zero in any of these money columns is shown as an empty cell instead of 0.00.
            If e.Column.Name = "colAmount" Or e.Column.Name = "colNet" Or e.Column.Name = "colCashDisc" Or e.Column.Name = "colSchemeDisc" _
            Or e.Column.Name = "colIGST" Or e.Column.Name = "colTotalDisc" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
            If e.Column.Name = "colAmount" Then
                ListString = e.Column.VisibleIndex
            End If
        Catch ex As Exception
        End Try
    End Sub
    
    Private Sub txtBc_TextChanged(sender As Object, e As System.EventArgs) Handles txtBc.TextChanged
    End Sub
    ''' <summary>
    ''' Shows a ribbon print preview of whichever view is active, with the firm name on the first
    ''' header line. In list mode the header also carries the date range, formatted dd/MM/yyyy.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        If Ledflg Then
            Ledview.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & " Detailed Cancelled Register of Bill No. " & LedCode
            Ledview.ShowRibbonPrintPreview()
        Else
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & _
              "Cancelled Report from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            GridView1.ShowRibbonPrintPreview()
        End If
    End Sub
    ''' <summary>
    ''' Blanks zero Amount, Tax and CashDisc cells in the detail view. This includes the values
    ''' zeroed for branch transfers in Get_ledger.
    ''' </summary>
    Private Sub LedView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles Ledview.CustomColumnDisplayText
        Try
            If e.Column.Name = "colAmount" Or e.Column.Name = "colTax" Or e.Column.Name = "colCashDisc" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the detail rows of one bill through GetSalesregdet and makes Ledview the grid's main
    ''' view. It then formats the numeric columns and adds group and total sums. Every named column
    ''' (Free, Code, Product, Qty, Rate, Amount, CashDisc, Tax, Net) must exist in the result,
    ''' because this method has no error handling.
    ''' </summary>
    Private Sub Get_ledger(code As Double, Typ As String)
        Dim dt As New DataTable
        Dim dsetled As New DataSet
        Dim I As Integer
        Ledflg = True
        Csrdatafn.GetSalesregdet(code, dt, Trim(txtBc.Text), DbService1)
        I = 0
        Ledview.Columns.Clear()
        GridControl1.DataSource = dt
        GridControl1.MainView = Ledview
        Ledview.Columns("Free").Visible = False
        Ledview.Columns("Code").Visible = False
        Ledview.Columns("Product").Width = 200
        Ledview.Columns("Qty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Quantities use m_Iqtypos decimals, while money columns use m_IDecpos.
        Ledview.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        Ledview.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Ledview.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Ledview.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        Ledview.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Ledview.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Ledview.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        Ledview.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        Ledview.Columns("CashDisc").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Ledview.Columns("CashDisc").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        Ledview.Columns("CashDisc").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Ledview.Columns("Tax").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Ledview.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        Ledview.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Ledview.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Ledview.Columns("Net").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        Ledview.Columns("Net").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ' Button1_Click replaces this header with its own text before the preview is shown.
        Ledview.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & _
                "Sales Register Detailed of Bill No. " & LedCode

        Dim summary2 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        summary2.FieldName = "Amount"
        summary2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summary2.ShowInGroupColumnFooter = Ledview.Columns.ColumnByFieldName("Amount")
        ' Only the Amount sums carry a "Total" prefix. The other three summaries show the bare
        ' number.
        summary2.DisplayFormat = "Total {0:n" & m_IDecpos.ToString & "}"
        Ledview.GroupSummary.Clear()
        Ledview.GroupSummary.Add(summary2)
        Ledview.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Ledview.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"

        Dim summary1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        summary1.FieldName = "CashDisc"
        summary1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summary1.ShowInGroupColumnFooter = Ledview.Columns.ColumnByFieldName("CashDisc")
        summary1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        Ledview.GroupSummary.Add(summary1)
        Ledview.Columns.ColumnByFieldName("CashDisc").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Ledview.Columns.ColumnByFieldName("CashDisc").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        Dim summary3 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        summary3.FieldName = "Tax"
        summary3.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summary3.ShowInGroupColumnFooter = Ledview.Columns.ColumnByFieldName("Tax")
        summary3.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        Ledview.GroupSummary.Add(summary3)
        Ledview.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Ledview.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim summary4 As New DevExpress.XtraGrid.GridGroupSummaryItem()
        summary4.FieldName = "Net"
        summary4.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summary4.ShowInGroupColumnFooter = Ledview.Columns.ColumnByFieldName("Net")
        summary4.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        Ledview.GroupSummary.Add(summary4)
        Ledview.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Ledview.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        ' When cost display is off and the type is "Branch Transfer", every data row's money
        ' fields are set to 0. The display-text handler then shows Amount, Tax and CashDisc as
        ' blanks.
        If m_ShowCost = 0 Then

            For I = 0 To Ledview.DataRowCount - 1
                If Typ = "Branch Transfer" Then
                    Ledview.SetRowCellValue(I, "Amount", 0)
                    Ledview.SetRowCellValue(I, "Tax", 0)
                    Ledview.SetRowCellValue(I, "CashDisc", 0)
                    Ledview.SetRowCellValue(I, "Rate", 0)
                    Ledview.SetRowCellValue(I, "Net", 0)
                End If
            Next
        End If

        ' Groups the detail rows by the first column of the result, with all groups expanded.
        Ledview.Columns(0).GroupIndex = 0
        Ledview.ExpandAllGroups()
    End Sub
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub
    Private Sub GridView1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown

    End Sub
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
    End Sub
    ''' <summary>
    ''' Escape leaves the detail view. GridV rebuilds GridView1 from the M_Dt kept from the last
    ''' load, without calling the service again.
    ''' </summary>
    Private Sub LedView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Ledview.KeyDown
        If e.KeyCode = Keys.Escape Then
            Ledflg = False

            GridView1.ExpandAllGroups()

            GridV()
        Else

        End If
    End Sub
    
    Private Sub GridView1_RowCellStyle(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            Dim l_acnt = Mid(RnullS(GridView1.GetRowCellValue(e.RowHandle, "Party")), 1, 4)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub GridView1_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        e.HighPriority = False

    End Sub
    ''' <summary>
    ''' Saves the current layout under the report key. GrpString carries the grouping recorded by
    ''' the display-text handlers since it was last cleared.
    ''' </summary>
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        Call UPDATE_REPORTFORMAT(GrpString, "CANCELLEDRPT", M_Dt, GridView1)
    End Sub
    ''' <summary>
    ''' Lists the saved layout names followed by "Z-Default Format", then selects the first entry. A
    ''' saved layout is therefore the initial choice whenever one exists.
    ''' </summary>
    Private Sub Get_report()
        Dim DtSet As New DataSet
        Dim Drow As DataRow
        CmbRpt.Items.Clear()
        DtSet = GET_REPORTFORMAT("CANCELLEDRPT", "")
        For Each Drow In DtSet.Tables(0).Rows
            CmbRpt.Items.Add(Trim(RnullS(Drow("RF_NAME"))))
        Next
        CmbRpt.Items.Add("Z-Default Format")
        CmbRpt.SelectedIndex = 0

    End Sub
    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        Dim DtSet As New DataSet

        ' The default entry is never deleted. After a deletion, the list is reloaded and the first
        ' entry is selected again.
        If Trim(CmbRpt.Text) <> "Z-Default Format" Then
            Call del_reportformat("CANCELLEDRPT", CmbRpt.Text)
            Get_report()
        End If
    End Sub
    Private Sub ChkDet_CheckedChanged(sender As System.Object, e As System.EventArgs)
        Get_report()
    End Sub
    ''' <summary>
    ''' Applies the same GrpString bookkeeping to GridView2's cells, but always keys by column Name,
    ''' without the unbound-column case.
    ''' </summary>
    Private Sub GridView2_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Dim Grpstr As String = ""

        If Not e.IsForGroupRow Then

            Grpstr = "|" & Replace(e.Column.Name, "col", "") & "-"

            Me.GrpString = System.Text.RegularExpressions.Regex.Replace(GrpString, System.Text.RegularExpressions.Regex.Escape(Grpstr) & "\d+", "")
        End If

        If e.IsForGroupRow Then
            Grpstr = "|" & Replace(e.Column.Name, "col", "") & "-" & e.Column.GroupIndex
            GrpString = Replace(GrpString, Grpstr, "")
            GrpString = GrpString & Grpstr
        End If
    End Sub

End Class
End Namespace
