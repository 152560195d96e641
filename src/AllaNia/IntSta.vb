' Builds an interest statement on overdue bills as of a chosen date, for one branch or every
' branch and optionally one account. Load_Details asks the web service for outstanding bills and
' skips bills still inside a grace period. It charges simple interest on each remaining bill and
' loads the rows into M_Dt, which is bound to a DevExpress grid grouped by party with interest and
' balance totals. Branch and account boxes are checked against master lookups before a run, and
' printing and export work on the view selected by the Schflg and LedFlg flags.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Namespace allaNia
''' <summary>
''' Form that holds the report state shared by its event handlers; the master-data helper objects
''' below are reused for each lookup.
''' </summary>
Public Class IntSta
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    ''' <summary>
    ''' Receives the branch list from the all-branches query in Load_Details before it is rewritten
    ''' as XML.
    ''' </summary>
    Dim ListDt As New DataTable
    ''' <summary>
    ''' XML list of branch codes passed to GetOUTNEW; rebuilt on every run, either from all branches
    ''' or from the single code in txtBc.
    ''' </summary>
    Dim ListString As String
    ''' <summary>
    ''' Schflg and LedFlg decide whether Escape prompts to exit and which view ExportTo writes; with
    ''' both False the main GridView1 is used.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode, LedCode As String
    Dim Opt As String
    Dim Repdata As New ClassSalesMan
    Dim RepdataFn As New ClassSalesManFn
    Dim Grdata As New ClassGrmas
    Dim Grdatafn As New ClassGrmasFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row, kept current by GridView1_FocusedRowChanged and read
    ''' when Enter is pressed in the grid.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Result table of the statement, recreated on each Load_Details run so earlier results never
    ''' carry over.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Tpay, Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf, Dtt As Date
    Dim Opb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Clb, Zflg As Double
    ''' <summary>
    ''' Ccol is set to the visible index of the focused grid column whenever focus moves between
    ''' columns.
    ''' </summary>
    Dim Ccol, Srow, Scol, Lrow, Lcol As Integer
    Dim Ldt As New DataTable
    ''' <summary>
    ''' Resets the as-of date to today; called from form load.
    ''' </summary>
    Sub Clearall()
        MskDtt.Value = Date.Today
    End Sub
    ''' <summary>
    ''' Runs on every activation, so the form is maximized again each time it regains focus.
    ''' </summary>
    Private Sub StockStatement_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Form-level keys: Escape asks to close only when neither the search nor the ledger flag is
    ''' set, and otherwise clears Schflg and keeps the form open. Enter moves focus like Tab, and F3
    ''' opens the grid's find panel.
    ''' </summary>
    Private Sub BatchStock_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                Dim mexit As New Boolean
                mexit = MsgBox("Do You Want to Exit", vbDefaultButton2 + vbYesNo + vbQuestion) = vbYes
                If mexit = True Then
                    Me.Close()
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If
            Schflg = False
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            ' Buttons and DataGridViews keep their own Enter behaviour instead of moving focus.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
            Exit Sub
        End If

        If e.KeyCode = Keys.F3 Then
            ' When the account box has focus, F3 is left to TxtCode_KeyDown, which opens the
            ' account search.
            If TxtCode.Focused = False Then
                GridView1.ShowFindPanel()
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sizes the form to the screen's working area and fits the panel and grid inside it. It then
    ''' fills in the default branch and, under branch accounting, shows the branch controls and may
    ''' lock them to the logged-in branch.
    ''' </summary>
    Private Sub SalesJournal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' Second guard against a blank branch after defaulting; it also resets the as-of date to
        ' today.
        If Len(Trim(txtBc.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtt.Text = Date.Today
        End If
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A fixed branch code makes the box read-only and drops it from the tab order, so the
            ' report cannot be run for another branch.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            ' A user tied to a branch cannot edit the branch box at all.
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        ' Looks up the branch shown in the box and displays its name next to it.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub
    ''' <summary>
    ''' Rebuilds the statement from scratch. It clears the grid, fetches outstanding bills, computes
    ''' interest per bill, binds the result and then sets up formatting, grouping and totals.
    ''' </summary>
    Private Sub Load_Details()
        ' Columns are cleared so the grid creates them again from M_Dt's schema when the data
        ' source is set below.
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim Dtf, Dtt, Pdat As DateTime, Dta As Date = Date.Today, Dtb As Date = Date.Today, iCnt As Integer, gamt As Double
        Dim grouptotal As DevExpress.XtraGrid.GridGroupSummaryItem, grouptotal1 As DevExpress.XtraGrid.GridGroupSummaryItem
        Dim vrow, s As Integer, Ds As New DataSet, vtyp, vou, cod, naray() As String
        Dim dt As New DataTable, txndt As DateTime, rcpt As Double, flg, mm As String, bal As Double, bc As String, dta1 As Date
        Dim obal As Double, nob As Integer, par As String, int As Double

        Tpay = 0
        M_Dt = New DataTable
        ' These column names are referred to by name in the grid setup below, so a rename has to
        ' be made in both places.
        M_Dt.Columns.Add(New DataColumn("GroupCode", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("GroupName", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Party", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Billno", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Balance", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Days", GetType(Integer)))
        M_Dt.Columns.Add(New DataColumn("Interest", GetType(Double)))
        Dim dx As DataTable, Dx1 As DataSet, Objnw As DBService.DBService, sw As StringWriter, dr, dr1 As DataRow


        ' A blank branch means all branches. Every branch code is read from brmas and written as a
        ' table of BRCOD/BRID rows, each with BRID 0.
        If Trim(txtBc.Text) = "" Then
            Dx1 = New DataSet
            Objnw = New DBService.DBService
            Objnw.Url = m_URL
            Dx1 = Objnw.fvGetAQUERY(m_Constring, "select br_cod Code ,br_nm Branch from brmas with (nolock) order by 2", "Galnerel_Brarinex", "YOUR_SERVICE_KEY")
            sw = New StringWriter
            ListString = ""

            dx = New DataTable
            dx = New DataTable
            dx.Columns.Add(New DataColumn("BRCOD", GetType(String)))
            dx.Columns.Add(New DataColumn("BRID", GetType(String)))
            ListDt = Dx1.Tables(0)
            For Each dr1 In ListDt.Rows
                dx.Rows.Add(Trim(RnullS(dr1.Item("code"))), 0)
            Next
            ' Naming the table "Table" makes WriteXml produce DocumentElement/Table elements, the
            ' same shape as the single-branch literal in the Else branch.
            dx.TableName = "Table"
            dx.WriteXml(sw)
            ListString = sw.ToString
        Else
            ListString = "<DocumentElement><Table><BRCOD>" + Trim(txtBc.Text) + "</BRCOD><BRID>0</BRID></Table></DocumentElement>"
        End If

        ' The as-of date is sent as yyyy/MM/dd, together with the branch XML and the account code,
        ' which may be blank. The mode letter is "O" when OptBill is checked and "L" otherwise.
        Ds = DbService1.GetOUTNEW(m_Constring, Format(MskDtt.Value, "yyyy/MM/dd"), ListString, TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"), "Brarinex", "YOUR_SERVICE_PASSWORD")
        dt = Ds.Tables(0)
        For Each dr In dt.Rows
            ' Rows whose tc value is "2" are skipped and get no interest line.
            If Trim(RnullS(dr.Item("tc"))) = "2" Then
                GoTo L2
            End If
            ' Age of the bill in days up to the as-of date. A bill younger than the grace days in
            ' Txtnod is skipped, and an empty Txtnod gives Val 0, meaning no grace period.
            nob = DateDiff(DateInterval.Day, CDate(dr.Item("bdate")), MskDtt.Value)
            If nob < Val(Txtnod.Text) Then GoTo L2
            ' Interest starts on the later of bill date plus grace days and the from date. For
            ' example, with a bill dated 1 Jan, 30 grace days, a from date of 15 Jan and an as-of
            ' date of 31 Mar in a non-leap year, the age is 89 days, so the bill is kept, and
            ' interest starts on 31 Jan.
            Dta = DateAdd(DateInterval.Day, Val(Txtnod.Text), CDate(dr.Item("bdate")))
            If Dta > Mskdtf.Value Then dta1 = Dta Else dta1 = Mskdtf.Value
            ' Days charged run from the interest start date to the as-of date, 59 in the example
            ' above. A start date on or after the as-of date gives no row.
            nob = DateDiff(DateInterval.Day, dta1, MskDtt.Value)
            If nob <= 0 Then
                GoTo L2
            End If
            par = Trim(RnullS(dr.Item("ac_nm"))) + " " + Trim(RnullS(dr.Item("ac_pl")))
            ' Simple interest at the annual rate in Txtint over a 365-day year. A balance of 10000
            ' at 12 percent for 59 days gives 10000*12/100/365*59, about 193.97.
            int = (rnull(dr.Item("amount")) * Val(Txtint.Text) / 100 / 365) * nob
            ' Balance and interest are rounded to m_IDecpos decimals through TransformN and read
            ' back with Val. Days holds the charged days, not the full age of the bill, and Date
            ' is stored as dd/MM/yyyy text.
            M_Dt.Rows.Add(RnullS(dr.Item("GR_COD")), RnullS(dr.Item("GR_NM")), Trim(RnullS(dr.Item("ac_cod"))), par, RnullS(dr.Item("billno")), Format(dr.Item("bdate"), "dd/MM/yyyy"), Val(TransformN(rnull(dr.Item("amount")), 13, m_IDecpos, True)), nob, Val(TransformN(int, 13, m_IDecpos, True)))
' Target of the GoTo jumps that skip a bill without adding a row.
L2:     Next

        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        ' Binding the fresh M_Dt creates the grid columns that are configured by name below.
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()
        GridView1.Columns(0).OptionsColumn.AllowSort = DefaultBoolean.False

        GridView1.Columns("Interest").DisplayFormat.FormatType = FormatType.Numeric
        GridView1.Columns("Interest").OptionsColumn.AllowSort = DefaultBoolean.False
        ' Str puts a leading space before a positive number, and Trim removes it so the format
        ' string reads like N2.
        GridView1.Columns("Interest").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Interest").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Interest").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Balance").DisplayFormat.FormatType = FormatType.Numeric
        GridView1.Columns("Balance").OptionsColumn.AllowSort = DefaultBoolean.False
        GridView1.Columns("Balance").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Days").DisplayFormat.FormatType = FormatType.Numeric
        GridView1.Columns("Days").OptionsColumn.AllowSort = DefaultBoolean.False
        GridView1.Columns("Days").DisplayFormat.FormatString = "N0"
        GridView1.Columns("Days").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Days").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Party").Width = 200
        GridView1.Columns("Date").Width = 80
        ' The group and code columns stay in the data but are hidden from view and print.
        GridView1.Columns("GroupName").Visible = False
        GridView1.Columns("GroupCode").Visible = False
        GridView1.Columns("Code").Visible = False

        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True

        ' Group summaries show the sum of interest and of balance for each group, under their own
        ' columns in the group footer.
        GridView1.GroupSummary.Clear()
        grouptotal = New DevExpress.XtraGrid.GridGroupSummaryItem
        grouptotal.FieldName = "Interest"
        grouptotal.SummaryType = DevExpress.Data.SummaryItemType.Sum
        grouptotal.ShowInGroupColumnFooter = GridView1.Columns("Interest")
        grouptotal.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        GridView1.GroupSummary.Add(grouptotal)

        ' Column summary items give the overall sums of interest and balance for the whole
        ' statement.
        GridView1.Columns.ColumnByFieldName("Interest").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Interest").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

        grouptotal1 = New DevExpress.XtraGrid.GridGroupSummaryItem
        grouptotal1.FieldName = "Balance"
        grouptotal1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        grouptotal1.ShowInGroupColumnFooter = GridView1.Columns("Balance")
        grouptotal1.DisplayFormat = "Total {0:n" + m_IDecpos.ToString + "}"
        GridView1.GroupSummary.Add(grouptotal1)
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.DisplayFormat = "Total: {0:n" + m_IDecpos.ToString + "}"

        ' Grouping by Party gives one block per party, and every group is expanded so all bills
        ' are shown at once.
        GridView1.Columns("Party").GroupIndex = 0
        GridView1.ExpandAllGroups()
        GridV()
    End Sub

    ''' <summary>
    ''' Moves focus to the grid; any exception from Focus is ignored.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The button is disabled while the statement loads, and the Finally block enables it again
    ''' even if Load_Details throws.
    ''' </summary>
    Private Sub BtnGenerate_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False
        Try
            Load_Details()
        Finally
            BtnOk.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Closes and disposes the form. BtnClose_Click also handles BtnClose.Click, so both handlers
    ''' run on each click.
    ''' </summary>
    Private Sub btnexit_Click(sender As Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' F3 in the branch box opens the branch search through m_SrchBranch; errors are ignored.
    ''' </summary>
    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A blank branch is accepted and means all branches in Load_Details. An unknown code cancels
    ''' validation so focus stays in the box. An exception inside the lookup is ignored, which lets
    ''' focus leave.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Stores the focused column's visible index in Ccol and ignores errors.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Dim col As Integer
            col = e.FocusedColumn.VisibleIndex
            Ccol = col
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on a grid row reads the s_vou voucher number and the s_vtyp type from the focused row,
    ''' puts the number in m_Gvouno and opens the form matching the type. A zero number, or a type
    ''' not listed, does nothing.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then Exit Sub
                Dim typ As String = RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                If typ = "OD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    DRNote.Show()
                    Exit Sub
                End If

                If typ = "OC" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    CRNote.Show()
                    Exit Sub
                End If

                ' Types 01 and RD both open ReceiptVoucher. Likewise 03 and PD share
                ' Paymentvoucher, 05 and JD share Journalvoucher, and 07 and SD share
                ' SalesReturnvoucher.
                If typ = "01" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    ReceiptVoucher.Show()
                    Exit Sub
                End If

                If typ = "M1" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRRctvouXgrid.Show()
                    Exit Sub
                ElseIf typ = "JX" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRJVMCRXgrid.Show()
                    Exit Sub
                End If
                If typ = "60" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Contravou.Show()
                    Exit Sub
                End If
                If typ = "JY" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRJVMDRXgrid.Show()
                    Exit Sub
                End If

                If typ = "RD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    ReceiptVoucher.Show()
                    Exit Sub
                End If

                If typ = "02" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Salesvoucher.Show()
                    Exit Sub
                End If

                If typ = "M3" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRPayvouXgrid.Show()
                    Exit Sub
                ElseIf typ = "03" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Paymentvoucher.Show()
                    Exit Sub
                End If

                If typ = "PD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Paymentvoucher.Show()
                    Exit Sub
                End If

                If typ = "04" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Purchasevoucher.Show()
                    Exit Sub
                End If

                If typ = "05" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Journalvoucher.Show()
                    Exit Sub
                End If
                If typ = "JD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Journalvoucher.Show()
                    Exit Sub
                End If


                If typ = "06" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    PurchaseReturnvoucher.Show()
                    Exit Sub
                End If

                If typ = "07" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    SalesReturnvoucher.Show()
                    Exit Sub
                End If

                If typ = "SD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    SalesReturnvoucher.Show()
                    Exit Sub
                End If
                If typ = "MJ" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BrJVXgrid.Show()
                    Exit Sub
                End If

                If typ = "50" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRRctvouAdvXgrid.Show()
                    Exit Sub
                End If
                If typ = "55" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRPayvouAdvXgrid.Show()
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Second handler on BtnClose.Click, so it runs after or alongside btnexit_Click on the same
    ''' click.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows a blank instead of zero in the Amount, Balance and Days cells, matched by comparing
    ''' the column's string form against those names.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.ToString = "Amount" Or e.Column.ToString = "Balance" Or e.Column.ToString = "Days" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The print header is the firm name followed by the title and the from and to dates as
        ' dd/MM/yyyy. It is set just before the preview so it uses the dates currently on screen.
        GridView1.OptionsPrint.RtfPageHeader = (m_sFirm + ControlChars.CrLf + "Interest Statement" & " from " & Format(Mskdtf.Value, "dd/MM/yyyy") & " to " & Format(MskDtt.Value, "dd/MM/yyyy"))
        ' A4 page with no top margin and small margins on the other sides, then the ribbon print
        ' preview of the main grid.
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub


    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown

    End Sub
    ''' <summary>
    ''' Keeps Crow in step with the focused row so GridView1_KeyDown reads the right row.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub
    ''' <summary>
    ''' Rows whose s_flg value is "*" are drawn bold, black on light blue; errors are ignored and
    ''' leave the default style.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(sender As System.Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            Dim fval As String = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If fval = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Export starts as soon as a format is picked, so choosing the same entry again does not raise
    ''' the event and does not export again.
    ''' </summary>
    Private Sub CmbExport_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()
    End Sub
    ''' <summary>
    ''' Maps CmbExport indexes 0 to 8 to xlsx, xls, PDF, Docx, HTML, CSV, RTF, MHT and TXT exports,
    ''' with any other index doing nothing. The file dialog opens with the default name DAYBOOK, and
    ''' cancelling it exports nothing. The view written is SchView when Schflg is set, LedView when
    ''' LedFlg is set, and GridView1 otherwise.
    ''' </summary>
    Private Sub ExportTo()
        Dim fname As String = ""
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXlsx(fname)
            ElseIf LedFlg Then
                LedView.ExportToXlsx(fname)
            Else
                GridView1.ExportToXlsx(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXls(fname)
            ElseIf LedFlg Then
                LedView.ExportToXls(fname)
            Else
                GridView1.ExportToXls(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToPdf(fname)
            ElseIf LedFlg Then
                LedView.ExportToPdf(fname)
            Else
                GridView1.ExportToPdf(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToDocx(fname)
            ElseIf LedFlg Then
                LedView.ExportToDocx(fname)
            Else
                GridView1.ExportToDocx(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToHtml(fname)
            ElseIf LedFlg Then
                LedView.ExportToHtml(fname)
            Else
                GridView1.ExportToHtml(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToCsv(fname)
            ElseIf LedFlg Then
                LedView.ExportToCsv(fname)
            Else
                GridView1.ExportToCsv(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToRtf(fname)
            ElseIf LedFlg Then
                LedView.ExportToRtf(fname)
            Else
                GridView1.ExportToRtf(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToMht(fname)
            ElseIf LedFlg Then
                LedView.ExportToMht(fname)
            Else
                GridView1.ExportToMht(fname)
            End If
            Exit Sub
        End If

        If CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToText(fname)
            ElseIf LedFlg Then
                LedView.ExportToText(fname)
            Else
                GridView1.ExportToText(fname)
            End If
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' F3 opens the account search, filtered to AC_UNTYP='SD', only when the box already holds
    ''' text; on an empty box F3 does nothing.
    ''' </summary>
    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) = 0 Then
            Else
                m_SrchAcmas(TxtCode, "AC_UNTYP='SD'")
            End If

        End If
    End Sub

    ''' <summary>
    ''' A blank account is accepted and is passed blank to GetOUTNEW. An unknown code cancels
    ''' validation and keeps focus in the box, and a known one shows the account name and place.
    ''' Lookup errors are ignored.
    ''' </summary>
    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblAcnm.Text = Acdata.Acnm + " " + Acdata.Acpl

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub


    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

End Class
End Namespace
