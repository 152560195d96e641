' A Windows form that lists job records for a date range and branch in a DevExpress grid, grouped
' with summed Amount and Qty, and lets the user drill into one job's item lines. Load_Details
' fetches the rows into M_Dt and GridV binds and formats them. Enter on a row calls Get_ledger,
' which swaps the grid's main view to LedView. Escape there calls GridV again to return to the
' summary. Ledflg records which view is showing, and it decides how Escape, the OK button and
' printing behave. Mrow and Crow carry the focused row across the round trip.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Export

Namespace allaNia
Public Class JobRegister
    Dim Csrdata As New ClassPurchaseReport
    Dim Csrdatafn As New ClassPurchaseReportfn
    Dim ListDt As New DataTable
    Dim ListString, Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Handle of the row currently focused in GridView1, kept up to date by FocusedRowChanged; Mrow
    ''' takes a copy on drill-down so GridV can refocus that row on return.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' LedCode is the JobNo text of the drilled job, used only in print headers; LedID is the job
    ''' ID Get_ledger last queried; Ledflg is True while the detail view is bound.
    ''' </summary>
    Dim LedCode As String
    Dim LedID As Double
    Dim Ledflg As Boolean
    ''' <summary>
    ''' Summary rows from GetJobReg; Load_Details replaces the table on every load.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Mrow As Integer
    ''' <summary>
    ''' Resets only the start date; the end date keeps its value.
    ''' </summary>
    Public Sub Clearall()
        DtpFr.Value = Date.Today

    End Sub
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub


    ''' <summary>
    ''' In detail mode Escape does nothing here, leaving it to LedView_KeyDown; in summary mode it
    ''' asks before closing, defaulting to No.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then

                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = vbYes Then
                    Me.Close()
                Else
                End If
            Else
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                ' Sending Tab makes Enter step through the filter fields, except on buttons and
                ' DataGridViews where Enter keeps its own meaning.
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20 : Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15 : GridControl1.Height = Panel1.Height
        ' Index 0 is the only view GridV formats; Mrow 0 makes the first load focus the first row.
        CmbView.SelectedIndex = 0 : Mrow = 0
        Call Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        Me.DbService1.Url = m_URL

        ' With branch accounting on, a user tied to a branch code gets the field locked to that
        ' code with its name shown.
        If m_Sysc.BranchAccounting = True Then
            Me.LblBc.Visible = True
            Me.txtBc.Visible = True
            Me.lblbr.Visible = True

            If Len(Trim(m_BranchCode)) <> 0 Then
                Me.txtBc.ReadOnly = True
                Me.txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(Me.txtBc.Text, Brdata, Me.DbService1)
                Me.LblBc.Text = Brdata.Brnm
                Me.txtBc.TabStop = False
            End If
            ' A non-empty m_UserBranch disables the field entirely, so the branch cannot be
            ' changed.
            If Len(Trim(m_UserBranch)) <> 0 Then Me.txtBc.Enabled = False
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    Private Sub Load_Details()
        Dim AIh As New DataTable
        AIh.Clear()
        ' Columns are cleared on both views so the next binding regenerates them from the new
        ' table's schema.
        With GridView1
            .Columns.Clear()
        End With
        With LedView
            .Columns.Clear()
        End With
        Me.GridControl1.DataSource = Nothing
        M_Dt.Clear()
        M_Dt = New DataTable
        ' Dates are passed as yyyy/MM/dd text and the branch code trimmed; the results fill M_Dt.
        Csrdatafn.GetJobReg(Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtPto.Value, "yyyy/MM/dd"), Trim(txtBc.Text), M_Dt, Me.DbService1)

        Call GridV()

    End Sub
    ''' <summary>
    ''' Formatting runs only when CmbView is at index 0 and expects columns named Amount, Qty,
    ''' Party, JobName, ID, Flg, NOS and EnteredBy; any exception is caught and the remaining
    ''' formatting is skipped.
    ''' </summary>
    Private Sub GridV()
        Dim AMDItot As Integer
        Me.GridControl1.DataSource = M_Dt
        Try

            If Me.CmbView.SelectedIndex = 0 Then

                Me.GridControl1.MainView = Me.GridView1  '// to set Default The grid as Main view

                Me.GridView1.Columns("Amount").DisplayFormat.FormatType = FormatType.Numeric
                Me.GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                CType(Me.GridView1.Columns("Amount").AppearanceCell, DevExpress.Utils.AppearanceObject).TextOptions.HAlignment = HorzAlignment.Far
                ' Precision comes from m_IDecpos: with 2, Str gives " 2", Trim gives "2", so the
                ' format is "N2".
                Me.GridView1.Columns("Amount").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
                Me.GridView1.Columns("Qty").DisplayFormat.FormatType = FormatType.Numeric
                Me.GridView1.Columns("Qty").DisplayFormat.FormatString = "N" + Trim(Str(m_Iqtypos))
                Me.GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                CType(Me.GridView1.Columns("Amount").AppearanceCell, DevExpress.Utils.AppearanceObject).TextOptions.HAlignment = HorzAlignment.Far
                Me.GridView1.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                CType(Me.GridView1.Columns("Qty").AppearanceCell, DevExpress.Utils.AppearanceObject).TextOptions.HAlignment = HorzAlignment.Far
                Me.GridView1.Columns("Party").Width = 150
                Me.GridView1.Columns("JobName").Width = 150
                Me.GridView1.Columns("ID").Visible = False
                Me.GridView1.Columns("Flg").Visible = False
                Me.GridView1.Columns("NOS").Visible = False
                Me.GridView1.Columns("EnteredBy").Visible = False
                ' Clearing first keeps repeated GridV calls from stacking duplicate group totals.
                Me.GridView1.GroupSummary.Clear()
                Dim AMItem As New DevExpress.XtraGrid.GridGroupSummaryItem
                AMItem.FieldName = "Amount" : AMItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                ' Group footers and the column footer show the same precision, e.g. "{0:n2}" for
                ' two decimals.
                AMItem.ShowInGroupColumnFooter = Me.GridView1.Columns("Amount") : AMItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
                Me.GridView1.GroupSummary.Add(AMItem)
                Me.GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Me.GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

                Dim QtyItem As New DevExpress.XtraGrid.GridGroupSummaryItem
                QtyItem.FieldName = "Qty" : QtyItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                QtyItem.ShowInGroupColumnFooter = Me.GridView1.Columns("Qty") : QtyItem.DisplayFormat = "{0:n" + m_Iqtypos.ToString + "}"
                Me.GridView1.GroupSummary.Add(QtyItem)
                Me.GridView1.Columns.ColumnByFieldName("Qty").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                Me.GridView1.Columns.ColumnByFieldName("Qty").SummaryItem.DisplayFormat = "{0:n" + m_Iqtypos.ToString + "}"

                ' Groups by whatever column comes first in the returned table, then expands every
                ' group so all rows stay visible before refocusing the saved row.
                Me.GridView1.Columns(0).GroupIndex = 0
                GridView1.ExpandAllGroups()
                Me.GridView1.FocusedRowHandle = Mrow
                Me.GridView1.Focus()

                Exit Sub

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim w As New StringWriter

        Dim dt2 As New DataTable()


        ' OK reloads the current mode: in detail mode it requeries the same job through LedID,
        ' otherwise it refetches the summary with the current filters.
        If Ledflg = True Then
            Call Get_ledger(LedID)
            Me.BtnOk.Enabled = True
        Else
            Call Load_Details()
            Me.BtnOk.Enabled = True
        End If
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                Call m_SrchBranch(Me.txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' An empty code passes; an unknown code or a failed lookup cancels, keeping focus in the
    ''' field. Only a found branch updates the name label.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(Me.txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(Me.txtBc.Text), Brdata, Me.DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Zero values in these columns are shown blank instead of as 0.
            If e.Column.Name = "colNet" Or e.Column.Name = "colRate" Then
                If Rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Ledflg = True Then
            ' The print header carries the firm name plus either the drilled job number or the
            ' date range in dd/MM/yyyy.
            LedView.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + " Detailed Job Register of Bill No. " + LedCode
            LedView.ShowRibbonPrintPreview()
        Else
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "Job Register from " + _
            Format(DtpFr.Value, "dd/MM/yyyy") + " To " + Format(DtPto.Value, "dd/MM/yyyy")
            GridView1.ShowRibbonPrintPreview()
        End If

    End Sub

    Private Sub LedView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            If e.Column.Name = "colAmount" Or e.Column.Name = "colTax" Or e.Column.Name = "colDiscount" Then
                If Rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Returns to the summary by rebinding the M_Dt already held, without refetching, so GridV
    ''' refocuses the row saved in Mrow.
    ''' </summary>
    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            Ledflg = False
            Me.GridView1.ExpandAllGroups()
            Call GridV()
            Me.GridView1.Focus()
        End If
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' The row is saved before the drill-down so the same row can be focused again after
            ' Escape.
            Mrow = Crow

            LedCode = Trim(RnullS(Me.GridView1.GetRowCellValue(Crow, "JobNo")))
            ' The row's ID is converted with Rnull and becomes the job key Get_ledger filters on.
            Call Get_ledger(Rnull(Me.GridView1.GetRowCellValue(Crow, "ID")))

        End If

    End Sub

    ''' <summary>
    ''' Setting Ledflg and LedID first lets OK and Escape know a detail view is active. The query
    ''' joins the job's dcsaldet lines to PROMAS on the product id, ordered by sd_id. Qty is sd_qty
    ''' divided by sd_bun, rounded to 3 places; for example, 24 with a pack of 12 shows 2.
    ''' </summary>
    Private Sub Get_ledger(ByVal code As Double)
        Dim ledDT As New DataTable
        Dim ds As New DataSet
        Dim Sql As String
        Dim objWs As New allaNia.DBService.DBService
        Dim iRow As Integer

        Ledflg = True
        LedID = code

        Sql = "select SD_PC Code,pm_barcode Barcode,sd_pn Product,round(sd_qty/sd_bun,3) Qty,sd_bun Pack,sd_uom UOM from dcsaldet with (nolock),PROMAS WITH (NOLOCK) " + _
            "where sd_jobid=" & code & " and sd_pmid=pm_id order by sd_id"

        objWs.Url = m_URL
        ds = objWs.fvGetAQUERY(m_Constring, Sql, "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")

        ' Only the first table of the returned DataSet is used.
        ledDT = ds.Tables(0)

        iRow = 0
        ' Columns are cleared before binding so LedView builds them from this query's fields.
        Me.LedView.Columns.Clear()
        GridControl1.DataSource = ledDT
        GridControl1.MainView = Me.LedView


        Me.LedView.Columns("Code").Visible = False
        Me.LedView.Columns("Product").Width = 200
        Me.LedView.Columns("Qty").DisplayFormat.FormatType = FormatType.Numeric
        Me.LedView.Columns("Qty").DisplayFormat.FormatString = "N" + Trim(Str(m_Iqtypos))
        Me.LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        Me.LedView.Columns("Pack").DisplayFormat.FormatType = FormatType.Numeric
        Me.LedView.Columns("Pack").DisplayFormat.FormatString = "N" + Trim(Str(m_Iqtypos))
        Me.LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        ' Button1 overwrites this header with its own wording before previewing.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "Job Isue Register Detailed of Bill No. " + LedCode
        LedView.ExpandAllGroups()
    End Sub
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As RowStyleEventArgs) Handles GridView1.RowStyle
        Dim status As String
        Try
            ' Both tests must hold for red: NOS equal to 0 with a Flg other than "B". A row with
            ' NOS 0 and Flg "B" falls through and is shown green.
            If (Rnull(GridView1.GetRowCellValue(e.RowHandle, "NOS")) = 0 And RnullS(GridView1.GetRowCellValue(e.RowHandle, "Flg")) <> "B") Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            Else
                status = RnullS(GridView1.GetRowCellValue(e.RowHandle, "Flg"))
                If status = "B" Then
                    e.Appearance.BackColor = Color.Green
                    e.Appearance.ForeColor = Color.White
                Else
                    ' Yellow covers every remaining row whose Flg is not "B".
                    e.Appearance.BackColor = Color.Yellow
                    e.Appearance.ForeColor = Color.Red
                End If

            End If
        Catch ex As Exception
        End Try

    End Sub
End Class
End Namespace
