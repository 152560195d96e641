' Builds a bill-wise gross-profit statement for a date range and branch, with an optional
' sales-rep filter. Load_Details takes the sold lines from GetBillWISEGp and groups them into bill
' headers, item lines, a Total row for each bill and a Grand Total. It binds these to DgvRpt, and
' Calc_Total then colours each row by its hidden s_flg marker. View_SalesJournal fetches the same
' data again and shows it through a report file that the user picks from the Reports folder. The
' load handler fills in the dates, the branch code and the report list that both paths read.
Imports System.IO
Namespace allaNia
Public Class GpBil
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Lookup results land in these form-level objects: Brdata is filled by GetBrmas in both the
    ''' load handler and txtBc_Validating, and Repdata by GetRepMas in TxtRc_Validating.
    ''' </summary>
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim prodata As New ClassProduct
    Dim prodatafn As New ClassProductFn
    Dim cusdata As New ClassCustomer
    Dim cusdatafn As New ClassCustomerFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim Repdata As New ClassSalesMan
    Private Sub txtcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub DtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpTo.ValueChanged

    End Sub
    ''' <summary>
    ''' Resets both date pickers to today. It runs on load and from BtnCancel_Click.
    ''' </summary>
    Public Sub Clearall()
        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today

    End Sub
    Private Sub GpBil_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Escape asks before closing, with No as the default button. Enter moves focus on by sending
    ''' Tab, but buttons and grids keep Enter's own meaning.
    ''' </summary>
    Private Sub ProTra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Clearall()

        DbService1.Url = m_URL
        ' With branch accounting on, the branch fields are shown. A set branch code fills the box,
        ' shows its name and removes it from the tab order, and a user branch disables the box.
        ' Otherwise the default branch code is used without showing the fields.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(Me.txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
        ' Lists the GPBILL*.RPT layouts and selects the first one as the default for printing.
        Get_Rpt(Me.CmbRpt, "GPBILL*.RPT")
        Me.CmbRpt.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Per-bill sums are gpc (amount), gp (cost) and tprofit (profit), and they reset at each bill
    ''' change. Grand sums are gt, gam and gprofit. j holds the previous SH_ID, and f_ty records
    ''' whether any line has been added yet.
    ''' </summary>
    Sub Load_Details()
        Dim dt_sold As New DataTable
        Dim dt As DataTable
        Dim dN, dt_Ovrall, dt_Cost As Double
        Dim i, TPrice, TValue As Double
        Dim j, gt, gp, gam, gprofit, tprofit, gpc As Double
        Dim h As Double
        Dim f_ty As Boolean
        dt = New DataTable

        i = 0
        TValue = 0
        j = 0
        dN = 0
        gprofit = 0
        gt = 0
        f_ty = False
        tprofit = 0
        gpc = 0
        gp = 0
        gam = 0

        dt.Clear()
        dt = New DataTable
        ' The s_flg column marks "#" for bill headers, "*" for total rows and "" for item lines.
        ' Calc_Total reads it, and it is hidden in the grid.
        dt.Columns.Add(New DataColumn("Sn", GetType(String)))
        dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        dt.Columns.Add(New DataColumn("ByRate", GetType(String)))
        dt.Columns.Add(New DataColumn("SeRate", GetType(String)))
        dt.Columns.Add(New DataColumn("Profitp", GetType(String)))
        dt.Columns.Add(New DataColumn("Profit", GetType(String)))
        dt.Columns.Add(New DataColumn("Qty", GetType(String)))
        dt.Columns.Add(New DataColumn("UOM", GetType(String)))
        dt.Columns.Add(New DataColumn("Amount", GetType(String)))
        dt.Columns.Add(New DataColumn("Rep", GetType(String)))
        dt.Columns.Add(New DataColumn("s_flg", GetType(String)))

        ' Grouping compares each row's SH_ID with the one before it, so one bill's lines must
        ' arrive next to each other. Otherwise the same bill would get more than one header and
        ' subtotal.
        Csrdatafn.GetBillWISEGp(CDate(Trim(DtpFr.Text)), CDate(Trim(DtpTo.Text)), dt_sold, Trim(txtBc.Text))
        For Each dr As DataRow In dt_sold.Rows
            ' The rep filter ignores case and skips the row before any totals change, so
            ' filtered-out lines affect no subtotal or grand total.
            If Len(Trim(TxtRc.Text)) <> 0 Then
                If UCase(RnullS(dr("SH_RC"))) <> UCase(Trim(TxtRc.Text)) Then
                    GoTo skip1
                End If
            End If
            ' On a bill change after at least one line, the previous bill's Total row is written
            ' before the new header. Margin is (amount - cost) / amount * 100, with a zero amount
            ' replaced by 1. For example, amount 200 and cost 150 give 25.00.
            If j <> rnull(dr("SH_ID")) And f_ty = True Then
                h = ((gpc - gp) / IIf(gpc = 0, 1, gpc)) * 100
                dt.Rows.Add(New Object() {"", "Total", "", "", TransformN(h, 6, 2), TransformN(tprofit, 12, m_IDecpos), "", "", TransformN(gpc, 12, m_IDecpos), "", "*"})
                tprofit = 0 : gpc = 0 : gp = 0
            End If
            ' Because j starts at 0, the first matching bill gets its header unless its SH_ID is
            ' 0.
            If j <> rnull(dr("SH_ID")) Then
                dt.Rows.Add(New Object() {"", "Bill No.:" + Trim(RnullS(dr("SH_NO"))) + " " + Format(dr("SH_DT"), "dd/MM/yyyy") + " " + Trim(RnullS(dr("SH_NAME"))), "", "", "", "", "", "", "", RnullS(dr("RM_NM")), "#"})
            End If
            j = rnull(dr("SH_ID")) : f_ty = True
            dt_Ovrall = rnull(dr("sd_amt"))
            dt_Cost = rnull(dr("sd_lcost"))
            ' Line margin uses the same formula as the subtotal. Cost 80 on amount 100 gives
            ' 20.00, and amount 0 with cost 10 gives -1000.00.
            h = ((dt_Ovrall - dt_Cost) / IIf(dt_Ovrall = 0, 1, dt_Ovrall)) * 100
            TPrice = dt_Ovrall - dt_Cost

            dN = dN + 1
            gpc = gpc + dt_Ovrall
            tprofit = tprofit + TPrice
            gt = gt + dt_Ovrall
            gprofit = gprofit + TPrice
            gp = gp + dt_Cost
            gam = gam + dt_Cost
            ' Rates are given per bundle: the amount divided by quantity, times sd_bun, with 0
            ' read as 1. For example, amount 120, quantity 24 and sd_bun 12 give a rate of 60.
            i = (dt_Ovrall / rnull(dr("sd_qty"))) * IIf(rnull(dr("sd_bun")) = 0, 1, rnull(dr("sd_bun")))
            TValue = (dt_Cost / rnull(dr("sd_qty"))) * IIf(rnull(dr("sd_bun")) = 0, 1, rnull(dr("sd_bun")))
            ' Qty is shown in bundles (24 / 12 = 2), and UOM carries the bundle size in brackets,
            ' such as "PCS[12]".
            dt.Rows.Add(New Object() {dN, RnullS(dr("pm_nm")), TransformN(TValue, 10, m_IDecpos), TransformN(i, 10, m_IDecpos), TransformN(h, 6, 2), TransformN(TPrice, 12, m_IDecpos), TransformN(rnull(dr("sd_qty")) / IIf(rnull(dr("sd_bun")) = 0, 1, rnull(dr("sd_bun"))), 10, 0), Trim(RnullS(dr("sd_uom"))) & "[" & Trim(RnullS(dr("sd_bun"))) & "]", TransformN(dt_Ovrall, 12, m_IDecpos), RnullS(dr("rm_nm")), ""})
skip1:
        Next
        ' Closes the last bill's subtotal, which the loop never reaches. With no matching rows
        ' no "Total" row is added.
        h = ((gpc - gp) / IIf(gpc = 0, 1, gpc)) * 100
        If f_ty = True Then
            dt.Rows.Add(New Object() {"", "Total", "", "", TransformN(h, 6, 2), TransformN(tprofit, 12, m_IDecpos), "", "", TransformN(gpc, 12, m_IDecpos), "", "*"})
        End If

        ' The grand margin comes from the overall sums, not from averaging the bill percentages.
        ' Bills of 100/80 and 300/150 give (400 - 230) / 400 = 42.50.
        h = ((gt - gam) / IIf(gt = 0, 1, gt)) * 100
        dt.Rows.Add(New Object() {"", "Grand Total", "", "", TransformN(h, 6, 2), TransformN(gprofit, 12, m_IDecpos), "", "", TransformN(gt, 12, m_IDecpos), "", "*"})
        ' Headers and widths are set by column name after binding, so the names must match those
        ' added above.
        DgvRpt.DataSource = dt
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
        DgvRpt.ReadOnly = True
        DgvRpt.Columns("s_flg").Visible = False
        DgvRpt.Columns("Particulars").Width = 300
        DgvRpt.Columns("ByRate").Width = 100
        DgvRpt.Columns("ByRate").HeaderText = "Cost"
        DgvRpt.Columns("SeRate").Width = 100
        DgvRpt.Columns("Amount").Width = 100
        DgvRpt.Columns("Qty").Width = 100
        DgvRpt.Columns("Profitp").Width = 100
        DgvRpt.Columns("Profit").Width = 100
        DgvRpt.Columns("ByRate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("ByRate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("SeRate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("SeRate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("SeRate").HeaderText = "Se.Rate"
        DgvRpt.Columns("Amount").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Profitp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Profitp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Profitp").HeaderText = "Profit%"
        DgvRpt.Columns("Profit").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Profit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Must run after the DataSource is set, because it styles the grid rows that binding
        ' creates.
        Calc_Total()
    End Sub
    ''' <summary>
    ''' Colours "*" rows steel blue and "#" rows light steel blue, both bold white. The loops cover
    ''' cells 0 to 9, the ten visible columns, so the hidden s_flg at index 10 is left as it is.
    ''' </summary>
    Private Sub Calc_Total()
        Dim Row As System.Windows.Forms.DataGridViewRow
        Dim i As Integer
        Dim j As Integer

        For Each Row In DgvRpt.Rows
            If RnullS(DgvRpt.Rows(Row.Index).Cells("s_flg").Value) = "*" Then
                For i = 0 To 9 'No of columns
                    DgvRpt.Rows(Row.Index).Cells(i).Style.BackColor = Color.SteelBlue
                    DgvRpt.Rows(Row.Index).Cells(i).Style.ForeColor = Color.White
                    DgvRpt.Rows(Row.Index).Cells(i).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If
            If RnullS(DgvRpt.Rows(Row.Index).Cells("s_flg").Value) = "#" Then
                For j = 0 To 9 'No of columns
                    DgvRpt.Rows(Row.Index).Cells(j).Style.BackColor = Color.LightSteelBlue
                    DgvRpt.Rows(Row.Index).Cells(j).Style.ForeColor = Color.White
                    DgvRpt.Rows(Row.Index).Cells(j).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If
        Next Row
    End Sub
    ''' <summary>
    ''' The button stays disabled while the grid is rebuilt.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub

    ''' <summary>
    ''' Closes the form straight away, without the confirmation that Escape asks for.
    ''' </summary>
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Dispose()

    End Sub
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Clearall()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BtnPrint.Enabled = False
        View_SalesJournal()
        BtnPrint.Enabled = True
    End Sub
    ''' <summary>
    ''' Removes the Reports folder prefix so the list shows bare file names. View_SalesJournal
    ''' rebuilds the full path from CmbRpt.Text.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)

        Dim fileEntries() As String = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each foundFile As String In fileEntries
            If File.Exists(foundFile) Then
                Dim nameLen As Integer = Len(foundFile)
                Dim dirLen As Integer = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(foundFile, dirLen + 1, nameLen - dirLen))
            End If
        Next

    End Sub
    ''' <summary>
    ''' The query runs again here instead of reusing the grid table, so the report receives the raw
    ''' sold lines and does its own grouping. The date and branch inputs are the same as in
    ''' Load_Details.
    ''' </summary>
    Sub View_SalesJournal()
        Dim T As New Rpt_Viewer
        Dim rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dt_sold, dt_Cust As DataTable
        dt_sold = New DataTable
        dt_Cust = New DataTable
        Csrdatafn.GetBillWISEGp(CDate(Trim(DtpFr.Text)), CDate(Trim(DtpTo.Text)), dt_Cust, Trim(txtBc.Text))
        Dim path = Application.StartupPath
        rptdoc.Load(Application.StartupPath & "\Reports\" & Me.CmbRpt.Text)
        rptdoc.SetDataSource(dt_Cust)
        rptdoc.SetParameterValue("Firmnm", Trim(m_sFirm))
        rptdoc.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        ' The heading repeats the chosen range in dd/MM/yyyy form.
        rptdoc.SetParameterValue("Hdg", "Billwise GP Statement from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtpTo.Value, "dd/MM/yyyy"))
        If Len(Trim(TxtRc.Text)) <> 0 Then
            ' The rep filter is passed as a selection formula, and single quotes are doubled so
            ' the code stays one string literal in the formula.
            rptdoc.RecordSelectionFormula = "{RPT_PURREG;1.Sh_RC}='" & Replace(Trim(TxtRc.Text), "'", "''") & "'"
        End If
        T.CrptV.ReportSource = rptdoc
        T.Show()

    End Sub

    Private Sub txtBc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBc.Validated

    End Sub

    ''' <summary>
    ''' An unknown branch code cancels validation, so focus stays in the box until the code
    ''' resolves. A blank code is looked up too.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating

        BrdataFn.GetBrmas(Trim(Me.txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists Then
            LblBc.Text = Brdata.Brnm
        Else
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' F3 opens the rep search for this box.
    ''' </summary>
    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub
    ''' <summary>
    ''' A blank rep code is accepted and means all reps. Any other code must exist, or validation is
    ''' cancelled.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If Len(Trim(TxtRc.Text)) = 0 Then Return
        Repdatafn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST Then
            LblRc.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub
End Class

End Namespace
