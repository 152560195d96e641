' Builds a month-by-month profit and loss pivot report for a chosen set of branches. On load the
' form fills the screen, lists the branches through DisplayList and sets the from-date to the
' accounting start date. Clicking OK packs the checked branch codes into an XML string. If closing
' stock is calculated, it first posts closing-stock values for each month through the web service,
' then fetches the report dataset and rebuilds all pivot fields. The appearance and display-text
' handlers then colour the Gross Profit and Net Profit rows and hide signs and zeros in cells.
Imports DevExpress.XtraPivotGrid
Imports System.ComponentModel

Namespace allaNia
Public Class MTHPNL
    Dim Brdata As New ClassBranch
    Dim BrdataFn As New ClassBranchFn
    Dim cusdata As New ClassAcmas
    Dim cusdatafn As New ClassAcmasFn

    Dim Repdatafn As New ClassSalesManFn
    Dim Listdt As New DataTable
    Dim Repdata As New ClassSalesMan
    ''' <summary>
    ''' These fields live at form level so CustomAppearance can read row values through
    ''' fieldCategoryName after Btnok_Click has replaced them with new instances.
    ''' </summary>
    Dim fieldCategoryName, fieldProductName, fieldCLB, fieldCREDIT, fieldFlag, fieldGroupName As New PivotGridField
    ''' <summary>
    ''' Holds the XML of the selected branches; it is rebuilt on every OK click and passed to
    ''' Rpt_MTHPNL.
    ''' </summary>
    Dim Bcstring As String
    Private Sub PivotGridControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Form4_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub TxtRc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Me.PivotGridControl1.Width = Me.Width - 20
        Me.PivotGridControl1.Height = Me.Height - 150
        PivotGridControl1.BestFit()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL


        ' This only fires when m_DefaultBranch is blank, so MskDtt is set to today only in that
        ' case.
        If Len(Trim(txtBc.Text)) = 0 Then txtBc.Text = m_DefaultBranch : LblBc.Text = "" : Me.MskDtt.Text = DateTime.Today
        ' The branch picker is offered only when branch accounting is switched on.
        If m_Sysc.BranchAccounting = True Then
            Me.lblbr.Visible = True
            Me.BtnBrsearch.Visible = True
        End If

        DbService1.Url = m_URL
        ' Report range starts at the accounting start date; DisplayList then fills and pre-checks
        ' the branch list.
        MskDtf.Value = m_Sysc.AcStartDate
        DisplayList()

    End Sub
    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch lookup for txtBc; any error from it is swallowed.
                m_SrchBUNIT(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub txtBc_Validating(sender As Object, e As CancelEventArgs) Handles txtBc.Validating
        Try
            ' Empty text passes validation without a lookup.
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            Else
                ' Val reads the leading number, so "12A" looks up branch 12.
                BrdataFn.GetBunit(Val(txtBc.Text), Brdata)
                ' An unknown branch cancels validation, keeping focus in txtBc and leaving LblBc
                ' unchanged.
                If Brdata.BuExits = False Then e.Cancel = True : Exit Sub
                LblBc.Text = Brdata.Bunm
            End If
        Catch
        End Try
    End Sub
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        ' The selection frame is hidden before the check below, so with nothing checked it stays
        ' hidden and no report runs.
        Me.FraSel.Visible = False
        Dim Code As String
        Dim flag As Integer = 0

        Dim writer2 As New System.IO.StringWriter
        Bcstring = ""
        'Create a DataTable. 
        Dim DtB2 As New DataTable()
        Dim bdt As Date
        DtB2 = New DataTable
        DtB2.Columns.Add(New DataColumn("BRCOD", GetType(String)))
        DtB2.Columns.Add(New DataColumn("BRID", GetType(String)))


        ' Each checked item adds its branch code (sub-item 1) with BRID 0.
        For j = 0 To ListCom.Items.Count - 1
            If ListCom.Items(j).Checked Then
                flag = flag + 1
                DtB2.Rows.Add(Trim(RnullS(ListCom.Items(j).SubItems(1).Text)), 0)
            End If
        Next
        If flag = 0 Then Exit Sub
        DtB2.TableName = "Table"
        ' WriteXml needs a table name; "Table" names each row element in the XML the service
        ' receives.
        DtB2.WriteXml(writer2)
        Bcstring = writer2.ToString
        Dim DSS104 As New DataSet
        Dim dt As New DataTable
        Dim dv As DataTable

        Dim Dt3 As New DataTable
        Dim Amt As Double = 0.0
        Dim DSS3 As New DataSet()
        Dim swriter As New System.IO.StringWriter
        DbService1.Url = m_URL
        If m_Sysc.ClstkCal = 1 Then
            ' One pass per month boundary crossed. For example, from 1 Apr to 15 Jul gives 3, so k
            ' runs 0 to 2 with starts 1 Apr, 1 May and 1 Jun. Closing stock is then posted for 31
            ' Mar, 30 Apr and 31 May, the day before each month start.
            Dim numm As Integer = DateDiff(DateInterval.Month, MskDtf.Value, MskDtt.Value)
            For k = 0 To numm - 1
                Dim mordfrdt As Date = DateAdd(DateInterval.Month, k, MskDtf.Value)
                Dim mordtodt As Date = DateAdd(DateInterval.Day, -1, mordfrdt)
                DSS3 = DbService1.fvGetSTOCKPOSTALLBRANCHES(m_InvConstring, Format(mordtodt, "yyyy-MM-dd"))
                Dt3 = DSS3.Tables(0)
                Dt3.TableName = "Table" : Dt3.WriteXml(swriter)
                DbService1.fbAdd_CLVALall(swriter.ToString, Format(mordtodt, "yyyy-MM-dd"), m_Constring)
                DSS3 = New DataSet()
                Dt3 = New DataTable()
                ' A fresh writer each month keeps one month's XML from being appended to the next.
                swriter = New System.IO.StringWriter
            Next
        End If

        dt.Clear()
        DSS104.Clear()
        PivotGridControl1.DataSource = Nothing
        ' Fields are cleared and recreated on every run, so repeated clicks do not stack duplicate
        ' columns.
        PivotGridControl1.Fields.Clear()


        Dim fieldOrderNumber As New PivotGridField
        fieldOrderNumber.FieldName = "SLNO"
        fieldOrderNumber.Area = PivotArea.DataArea
        fieldOrderNumber.AreaIndex = 1
        ' SLNO summarised by its minimum serves only as the sort key for groups (set further
        ' down), so groups follow their smallest serial rather than alphabetical order.
        fieldOrderNumber.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Min

        Dim fieldOrderNumber1 As New PivotGridField
        fieldOrderNumber1.FieldName = "GR_SN"
        fieldOrderNumber1.Area = PivotArea.DataArea
        fieldOrderNumber1.AreaIndex = 2
        ' GR_SN works the same way for ordering account heads within a group.
        fieldOrderNumber1.SummaryType = DevExpress.Data.PivotGrid.PivotSummaryType.Min

        fieldGroupName = New PivotGridField() With {
            .Area = PivotArea.RowArea,
            .AreaIndex = 0,
            .Caption = "Group",
            .FieldName = "ac_gc"
        }
        fieldCategoryName = New PivotGridField() With {
            .Area = PivotArea.RowArea,
            .AreaIndex = 1,
            .Caption = "A/C Head",
            .FieldName = "AC_NM"
        }

        fieldProductName = New PivotGridField() With {
            .Area = PivotArea.ColumnArea,
            .AreaIndex = 0,
            .Caption = "Month/Year",
            .FieldName = "MTH"
        }
        fieldCLB = New PivotGridField() With {
            .Area = PivotArea.DataArea,
            .AreaIndex = 0,
            .Caption = "Amount",
            .Width = 150,
            .FieldName = "CLB"
        }
        fieldGroupName.SortBySummaryInfo.Field = fieldOrderNumber
        fieldCategoryName.SortBySummaryInfo.Field = fieldOrderNumber1

        ' These dates are sent as yyyy/MM/dd, while the closing-stock loop above uses yyyy-MM-dd.
        DSS104 = DbService1.Rpt_MTHPNL(m_Constring, Bcstring, Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), "<service-user>", "<report-key>")
        dt = DSS104.Tables(0)
        PivotGridControl1.DataSource = dt

        fieldCLB.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Decimal places follow m_IDecpos; with 3 the format "n3" shows 1,234.500.
        fieldCLB.CellFormat.FormatString = "n" + m_IDecpos.ToString

        fieldCREDIT.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        fieldCREDIT.CellFormat.FormatString = "n" + m_IDecpos.ToString
        Me.PivotGridControl1.OptionsView.ShowRowGrandTotals = False

        ' Only these four fields are placed on the grid; the sort-key fields are referenced
        ' through SortBySummaryInfo.
        Me.PivotGridControl1.Fields.AddRange(New PivotGridField() {fieldGroupName, fieldCategoryName, fieldProductName, fieldCLB})
        Me.PivotGridControl1.BestFit()
        Me.PivotGridControl1.Refresh()

    End Sub


    Private Sub MskDtf_ValueChanged(sender As Object, e As EventArgs) Handles MskDtf.ValueChanged

    End Sub

    Private Sub MskDtt_ValueChanged(sender As Object, e As EventArgs) Handles MskDtt.ValueChanged

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Me.PivotGridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub ChartControl1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        ' The form is disposed straight after closing, so it cannot be shown again.
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub PivotGridControl1_CustomAppearance(sender As Object, e As PivotCustomAppearanceEventArgs) Handles PivotGridControl1.CustomAppearance
        ' Rows whose account head is Gross Profit or Net Profit are emphasised, and their cell
        ' colour carries the sign because the display text has it removed.
        If Trim(RnullS(e.GetFieldValue(fieldCategoryName))) = "Gross Profit" Or Trim(RnullS(e.GetFieldValue(fieldCategoryName))) = "Net Profit" Then
            Me.fieldCategoryName.Appearance.Cell.BackColor = Color.Blue
            Me.fieldCategoryName.Appearance.Cell.FontStyleDelta = FontStyle.Bold
            If rnull(e.Value) < 0 Then
                e.Appearance.ForeColor = Color.Red
                e.Appearance.FontStyleDelta = FontStyle.Bold
            Else
                e.Appearance.ForeColor = Color.Green
                e.Appearance.FontStyleDelta = FontStyle.Bold
            End If
        Else
            Me.fieldCategoryName.Appearance.Cell.BackColor = Color.White
        End If

    End Sub

    Private Sub PivotGridControl1_CustomCellDisplayText(sender As Object, e As PivotCellDisplayTextEventArgs) Handles PivotGridControl1.CustomCellDisplayText
        ' Minus signs are stripped, so a loss of -500 shows as 500 and is told apart only by the
        ' red colour on profit rows.
        e.DisplayText = Replace(RnullS(e.DisplayText), "-", "")
        ' Cells whose text evaluates to zero are shown blank.
        If rnull(e.DisplayText) = 0.0 Then e.DisplayText = ""
    End Sub

    Private Sub PivotGridControl1_Click_1(sender As Object, e As EventArgs) Handles PivotGridControl1.Click

    End Sub

    Private Sub BtnBrsearch_Click(sender As Object, e As EventArgs) Handles BtnBrsearch.Click

        ' Reloading the list rechecks every branch, discarding earlier choices, before the frame
        ' is shown.
        DisplayList()
        Me.FraSel.Visible = True
    End Sub
    Private Sub DisplayList()
        Dim DSS As New DataSet()
        Dim str As String
        Dim ListItem As ListViewItem

        ' A local service instance is created here, so this method does not depend on the form's
        ' DbService1 having its Url set.
        Dim DbService1 As New DBService.DBService
        DbService1.Url = m_URL
        ' Column 0 is the branch code and column 1 the name; the list is sorted by name.
        str = "select br_cod Code ,br_nm Branch from brmas with (nolock) order by 2"
        DSS = DbService1.fvGetAQUERY(m_Constring, str, "<service-user>", "<query-key>")

        Listdt = DSS.Tables(0)
        Me.ListCom.View = View.Details
        Me.ListCom.GridLines = True

        Me.ListCom.Items.Clear()

        For Each rw As DataRow In Listdt.Rows
            ' A user tied to one branch sees only that branch; a blank m_UserBranch lists them
            ' all.
            If m_UserBranch <> "" Then
                If Trim(m_UserBranch) <> Trim(RnullS(rw(0))) Then
                    GoTo l1
                End If
            End If
            ListItem = ListCom.Items.Add(RnullS(rw(1)))
            ListItem.SubItems.Add(RnullS(rw(0)))
            ' Every listed branch starts checked, so OK reports on all of them unless some are
            ' unticked.
            ListItem.Checked = True
l1:
        Next
        ChkSel.Checked = True

    End Sub
End Class
End Namespace
