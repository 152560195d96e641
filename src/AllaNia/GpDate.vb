' Builds a day-by-day gross profit statement for a chosen date range and branch, either as an
' on-screen grid or as a Crystal Reports document. On load, the form lists the GPDATE*.RPT layouts
' and sets the branch from global settings. Generate runs Load_Details, which fetches rows through
' GetBillGp, folds consecutive rows with the same SD_DT into one daily row, appends a Total row
' flagged "*", binds the grid, then lets Calc_Total colour the flagged rows. Print fetches the
' same rows again and hands them unaggregated to the report layout selected in CmbRpt.
Namespace allaNia
Public Class GpDate

    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim prodata As New ClassProduct
    Dim prodatafn As New ClassProductFn
    Dim cusdata As New ClassCustomer
    Dim cusdatafn As New ClassCustomerFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Resets both date pickers to today, giving a one-day range; called on load and by
    ''' BtnCancel_Click.
    ''' </summary>
    Sub Clearall()
        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today
    End Sub

    Private Sub GpDate_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation with No as the default button. Enter moves focus like Tab,
    ''' except on buttons and grids, so those keep their own Enter handling.
    ''' </summary>
    Private Sub ProTra_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            Else

            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' The report list is filled before SelectedIndex is set, so index 0 refers to the first
    ''' GPDATE*.RPT file found.
    ''' </summary>
    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Clearall()
        Call Get_Rpt(CmbRpt, "GPDATE*.RPT")
        CmbRpt.SelectedIndex = 0
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' The service URL must be set before GetBrmas below, which queries through DbService1.
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True

            ' A non-zero length converts to True, so a non-blank m_BranchCode locks the box to
            ' that branch and shows its name from Brdata.
            If Len(Trim(m_BranchCode)) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            ' A non-blank m_UserBranch disables the box, so the user cannot change the branch.
            If Len(Trim(m_UserBranch)) Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    ''' <summary>
    ''' Groups consecutive rows by date and emits one row per run: s-prefixed variables hold the
    ''' current day's sums, t-prefixed ones the grand totals. Every value is stored as formatted
    ''' text.
    ''' </summary>
    Public Sub Load_Details()

        Dim tSale, tSp, tcost As Double
        Dim sSp, scost As Double
        Dim tTp As Double
        Dim tDtran As New DataTable
        Dim tDtranstatement As New DataTable
        Dim LoopDate As Date
        Dim ColData As Boolean
        Dim RowCount, amt, sSale, Lcost As Double
        ' Placeholder start date; ColData stays False until the first row, so no empty day is
        ' flushed before any data arrives.
        LoopDate = "01/01/1900"
        RowCount = 0.0
        tSp = 0.0
        tSale = 0.0
        ColData = False
        sSp = 0.0
        sSale = 0.0
        scost = 0.0

        tcost = 0.0

        tDtranstatement.Clear()
        tDtranstatement = New DataTable
        tDtranstatement.Columns.Add(New DataColumn("Date", GetType(String)))
        tDtranstatement.Columns.Add(New DataColumn("Sales", GetType(String)))
        tDtranstatement.Columns.Add(New DataColumn("Cost", GetType(String)))
        tDtranstatement.Columns.Add(New DataColumn("Gp", GetType(String)))
        tDtranstatement.Columns.Add(New DataColumn("Gpper", GetType(String)))
        tDtranstatement.Columns.Add(New DataColumn("s_flg", GetType(String)))

        Csrdatafn.GetBillGp(Trim(DtpFr.Text), Trim(DtpTo.Text), tDtran, Trim(txtBc.Text))

        For Each row As DataRow In tDtran.Rows

            ' A change of date after at least one row closes the previous day. Rows with one date
            ' that are not adjacent produce two separate day rows.
            If LoopDate <> Rnulld(row("SD_DT")) And ColData = True Then
                Dim vper As Double
                ' Dividing by 1 when sales are zero avoids division by zero. For example, sales
                ' 200 and cost 150 give (50/200)*100 = 25, while sales 0 and cost 50 give -5000.
                vper = (((sSale - scost) / IIf(sSale = 0, 1, sSale)) * 100)

                ' Column order is Date, Sales, Cost, Gp (summed profit), Gpper, then an empty flag
                ' that marks a normal row.
                tDtranstatement.Rows.Add(Format(LoopDate, "dd/MM/yyyy"), TransformN(sSale, 12, m_IDecpos), TransformN(scost, 12, m_IDecpos), TransformN(sSp, 12, m_IDecpos), TransformN(vper, 6, 2), "")
                sSp = 0
                sSale = 0
                scost = 0

            End If
            ' DataRow column lookup ignores case here, so "Sd_dt" reads the same column as
            ' "SD_DT".
            LoopDate = Rnulld(row("Sd_dt"))
            ColData = True
            amt = rnull(row("sd_amt"))

            Lcost = rnull(row("sd_lcost"))

            Dim per As Double

            per = (((amt - Lcost) / IIf(amt = 0, 1, amt)) * 100)

            ' Each row's profit is amount minus landed cost, added to both the day sum and the
            ' grand sum.
            tTp = amt - Lcost
            RowCount = RowCount + 1
            sSale = sSale + amt
            sSp = sSp + tTp
            tSale = tSale + amt
            tSp = tSp + tTp
            scost = scost + Lcost
            tcost = tcost + Lcost

        Next

        Dim p As Double


        ' Flushes the last day's group. If no rows were returned, no day row is added.
        p = (((sSale - scost) / IIf(sSale = 0, 1, sSale)) * 100)

        If ColData = True Then
            tDtranstatement.Rows.Add(Format(LoopDate, "dd/MM/yyyy"), TransformN(sSale, 12, m_IDecpos), TransformN(scost, 12, m_IDecpos), TransformN(sSp, 12, m_IDecpos), TransformN(p, 6, 2), "")
        End If

        ' The grand total row is added even when no rows came back; every figure is then zero and
        ' the percentage is 0.
        p = (((tSale - tcost) / IIf(tSale = 0, 1, tSale)) * 100)

        ' The "*" flag is what Calc_Total uses to recognise this row.
        tDtranstatement.Rows.Add("Total", TransformN(tSale, 12, m_IDecpos), TransformN(tcost, 12, m_IDecpos), TransformN(tSp, 12, m_IDecpos), TransformN(p, 6, 2), "*")

        DgvRpt.DataSource = tDtranstatement
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
        DgvRpt.ReadOnly = True

        ' The flag column is hidden but remains in the data, so Calc_Total can still read it.
        DgvRpt.Columns("s_flg").Visible = False
        DgvRpt.Columns("Date").Width = 100
        DgvRpt.Columns("Sales").Width = 100
        DgvRpt.Columns("Cost").Width = 100
        DgvRpt.Columns("Gp").Width = 100
        DgvRpt.Columns("Gpper").Width = 100
        DgvRpt.Columns("Sales").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Sales").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Sales").HeaderText = "Sales"

        DgvRpt.Columns("Cost").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Cost").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Cost").HeaderText = "Cost of Sales"

        DgvRpt.Columns("Gp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Gp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Gpper").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvRpt.Columns("Gpper").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Gpper").HeaderText = "GP%"

        Call Calc_Total()

    End Sub

    ''' <summary>
    ''' Styles the first five cells, the visible columns, of flagged rows: "*" gets SteelBlue and
    ''' "#" gets LightSteelBlue. Load_Details itself writes only "*" or an empty flag.
    ''' </summary>
    Private Sub Calc_Total()

        For Each row As DataGridViewRow In DgvRpt.Rows
            If RnullS(DgvRpt.Rows(row.Index).Cells("s_flg").Value) = "*" Then
                For i As Integer = 0 To 4
                    DgvRpt.Rows(row.Index).Cells(i).Style.BackColor = Color.SteelBlue
                    DgvRpt.Rows(row.Index).Cells(i).Style.ForeColor = Color.White
                    DgvRpt.Rows(row.Index).Cells(i).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If
            If RnullS(DgvRpt.Rows(row.Index).Cells("s_flg").Value) = "#" Then
                For i As Integer = 0 To 4
                    DgvRpt.Rows(row.Index).Cells(i).Style.BackColor = Color.LightSteelBlue
                    DgvRpt.Rows(row.Index).Cells(i).Style.ForeColor = Color.White
                    DgvRpt.Rows(row.Index).Cells(i).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' The button stays disabled while the statement is built, so a second click cannot start
    ''' another run.
    ''' </summary>
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click
        BtnGenerate.Enabled = False
        Call Load_Details()
        BtnGenerate.Enabled = True
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        Me.Dispose()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        Call Clearall()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click

        BtnPrint.Enabled = False
        Call View_SalesJournal()
        BtnPrint.Enabled = True

    End Sub

    ''' <summary>
    ''' Fills the combo with the bare file names that match Fl in the Reports folder under the
    ''' startup path. For example, a 30-character full path with a 22-character folder prefix
    ''' becomes Mid(sFile, 23, 8), the file name alone. View_SalesJournal later rebuilds the full
    ''' path from this text.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim FilePaths() As String
        FilePaths = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each sFile As String In FilePaths
            If System.IO.File.Exists(sFile) = True Then
                Dim len1, len2 As Integer
                len1 = Len(sFile)
                len2 = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(sFile, len2 + 1, len1 - len2))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Queries the data again rather than reusing the grid, and passes the raw rows to the layout,
    ''' which does its own grouping. The layout must define the Firmnm, Firmadd and Hdg parameters.
    ''' </summary>
    Public Sub View_SalesJournal()

        Dim rpt As New Rpt_Viewer
        Dim rDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim tDtran As New DataTable
        Dim tCashbank As New DataTable

        ' Lets pending UI messages run, such as repainting the disabled Print button, before the
        ' query starts.
        Application.DoEvents()
        Csrdatafn.GetBillGp(Trim(DtpFr.Text), Trim(DtpTo.Text), tDtran, Trim(txtBc.Text))

        Dim xx As String = Application.StartupPath

        rDoc.Load(Application.StartupPath & "\Reports\" & CmbRpt.Text)

        rDoc.SetDataSource(tDtran)

        rDoc.SetParameterValue("Firmnm", Trim(m_sFirm))
        rDoc.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        rDoc.SetParameterValue("Hdg", "Datewise GP Statement from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtpTo.Value, "dd/MM/yyyy"))

        rpt.CrptV.ReportSource = rDoc
        rpt.Show()

    End Sub

    ''' <summary>
    ''' F3 opens the branch search for this box.
    ''' </summary>
    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call m_SrchBranch(txtBc, "")
        End If
    End Sub

End Class
End Namespace
