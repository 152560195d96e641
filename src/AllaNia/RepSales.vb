' Builds a salesman-wise sales and profit report for a date range and branch, with an optional
' filter on one rep code. On load the form resets the dates, sets up the branch field from the
' branch-accounting settings and lists the report templates. Generate fetches bill lines and
' groups consecutive rows sharing SH_ID into a header row, item rows and a subtotal row, then adds
' a grand total. A hidden s_flg column marks each row type, and Calc_Total later uses it to colour
' the rows. Print loads the chosen Crystal Reports template, fills it from a separate query and
' shows it in a viewer.
Namespace allaNia
Public Class RepSales
    Dim Csrdata As ClassSalesReport
    Dim Csrdatafn As ClassSalesReportfn
    Dim prodata As ClassProduct
    Dim prodatafn As ClassProductFn
    Dim cusdata As ClassCustomer
    Dim cusdatafn As ClassCustomerFn
    Dim Brdata As ClassBrmas
    Dim BrdataFn As ClassBrmasFn
    Dim Repdatafn As ClassSalesManFn
    Dim Repdata As ClassSalesMan

    Public Sub New()
        Csrdata = New ClassSalesReport()
        Csrdatafn = New ClassSalesReportfn()
        prodata = New ClassProduct
        prodatafn = New ClassProductFn
        cusdata = New ClassCustomer
        cusdatafn = New ClassCustomerFn
        Brdata = New ClassBrmas
        BrdataFn = New ClassBrmasFn
        Repdatafn = New ClassSalesManFn
        Repdata = New ClassSalesMan
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpTo.ValueChanged

    End Sub
    ''' <summary>
    ''' Sets both date pickers to today. The form's load event calls this before anything else runs.
    ''' </summary>
    Public Sub Clearall()

        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today
    End Sub

    Private Sub GpBil_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Escape asks before closing, and the default button is No. Enter acts like Tab, except on
    ''' buttons and the grid, where Enter keeps its normal meaning.
    ''' </summary>
    Private Sub ProTra_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", CType(MsgBoxStyle.YesNo + _
              MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, _
              MsgBoxStyle)) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf (Me.ActiveControl) Is Button Or TypeOf (Me.ActiveControl) Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SalesJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Clearall()
        DbService1.Url = m_URL
        ' With branch accounting, a non-empty m_BranchCode locks the field to that code and looks
        ' up its name. A non-empty m_UserBranch disables the field entirely. Without branch
        ' accounting the default branch is filled in and its controls stay hidden.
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
        Call Get_Rpt(CmbRpt, "REPSALES*.RPT")
        ' If no REPSALES*.RPT file was found the list is empty, and setting index 0 throws
        ' ArgumentOutOfRangeException.
        CmbRpt.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each bill contributes a "#" header row, one row per item and a "*" Total row. A final "*"
    ''' Grand Total row follows all bills. In the per-bill accumulators TotalCost holds the bill's
    ''' sales amount and TaxAmt holds its cost, so the subtotal percentage is margin on sales.
    ''' </summary>
    Public Sub Load_Details()
        Dim Dtable As New DataTable
        Dim Dtable2 As New DataTable
        Dim Tax As Double
        Dim TaxAmt As Double
        Dim Total As Double
        Dim Profit As Double
        Dim InclF As Boolean
        Dim tAmount As Double
        Dim tGross As Double
        Dim tbyrate As Double
        Dim TotalGp As Double
        Dim TotalNp As Double
        Dim TotalCost As Double
        Dim ItemPc As Double
        Dim ItemPp As Double
        Dim Saveid As Double
        Dim GTAxamt As Double
        Profit = 0
        tGross = 0
        Saveid = 0
        GTAxamt = 0
        TotalGp = 0
        Total = 0
        InclF = False
        TotalNp = 0
        TotalCost = 0
        TaxAmt = 0
        Tax = 0

        Dtable2.Clear()

        Dtable2 = New DataTable
        Dtable2.Columns.Add(New DataColumn("Sn", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("Particulars", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("ByRate", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("SeRate", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("Profitp", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("Profit", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("Qty", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("UOM", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("Amount", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("Rep", GetType(String)))
        Dtable2.Columns.Add(New DataColumn("s_flg", GetType(String)))


        ' Grouping only notices a change of SH_ID from the previous row. If one bill's rows are
        ' not contiguous in Dtable, that bill appears as several blocks, each with its own header
        ' and total.
        Csrdatafn.GetBillWISEGp(CDate(Trim(DtpFr.Text)), CDate(Trim(DtpTo.Text)), Dtable, Trim(txtBc.Text))

        For Each Dr As DataRow In Dtable.Rows

            ' The rep filter is case-insensitive. A skipped row leaves Saveid untouched, so it
            ' cannot trigger a header or a subtotal.
            If Len(Trim(TxtRc.Text)) <> 0 Then
                If UCase(RnullS(Dr("SH_RC"))) <> UCase(Trim(TxtRc.Text)) Then
                    Continue For
                End If
            End If
            ' A new bill id after at least one included row closes the previous bill. Example:
            ' sales 500 and cost 400 give (500-400)/500*100 = 20.00%. The per-bill accumulators
            ' are then reset.
            If Saveid <> rnull(Dr("SH_ID")) And InclF = True Then
                ItemPp = (TotalCost - TaxAmt) / IIf(TotalCost = 0, 1, TotalCost) * 100
                Dtable2.Rows.Add("", "Total", "", "", TransformN(ItemPp, 6, 2), TransformN(TotalNp, 12, m_IDecpos), "", "", TransformN(TotalCost, 12, m_IDecpos), "", "*")
                TotalNp = 0
                TotalCost = 0
                TaxAmt = 0
            End If
            If Saveid <> rnull(Dr("SH_ID")) Then
                Dtable2.Rows.Add("", "Bill No.:" & Trim(RnullS(Dr("SH_NO"))) & " " & Format((Dr("SH_DT")), "dd/MM/yyyy") & " " & Trim(RnullS(Dr("SH_NAME"))), "", "", "", "", "", "", "", RnullS(Dr("RM_NM")), "#")
            End If
            ' InclF turns true at the first included row, so no subtotal is written before any
            ' bill has been shown.
            Saveid = rnull(Dr("SH_ID"))
            InclF = True

            tAmount = rnull(Dr("sd_amt"))
            tbyrate = rnull(Dr("sd_lcost"))
            ' Item margin on its sales amount. Example: amount 200, cost 150 gives a profit of 50
            ' and (200-150)/200*100 = 25.00%. A zero amount divides by 1 instead.
            ItemPp = (tAmount - tbyrate) / IIf(tAmount = 0, 1, tAmount) * 100
            ItemPc = tAmount - tbyrate
            ' A running serial number across all bills, never reset per bill, shown in the Sn
            ' column.
            GTAxamt = GTAxamt + 1
            TotalCost = TotalCost + tAmount
            TotalNp = TotalNp + ItemPc
            Total = Total + tAmount
            TotalGp = TotalGp + ItemPc
            TaxAmt = TaxAmt + tbyrate
            Tax = Tax + tbyrate
            ' Rates per pack of sd_bun units. Example: amount 200, cost 150, qty 10, bun 2 gives a
            ' Se.Rate of 40 and a Cost of 30. Unlike the Qty column, these have no guard for a
            ' zero sd_qty.
            Profit = tAmount / rnull(Dr("sd_qty")) * rnull(Dr("sd_bun"))
            tGross = tbyrate / rnull(Dr("sd_qty")) * rnull(Dr("sd_bun"))

            ' Qty is shown in packs, qty/bun with a zero bun treated as 1. Example: 10/2 shows as
            ' 5 with no decimals.
            Dtable2.Rows.Add(GTAxamt, RnullS(Dr("pm_nm")), TransformN(tGross, 10, m_IDecpos), TransformN(Profit, 10, m_IDecpos), TransformN(ItemPp, 6, 2), TransformN(ItemPc, 12, m_IDecpos), TransformN(rnull(Dr("sd_qty")) / IIf(rnull(Dr("sd_bun")) = 0, 1, rnull(Dr("sd_bun"))), 10, 0), Trim(RnullS(Dr("sd_uom"))) & "[" & Trim(RnullS(Dr("sd_bun"))) & "]", TransformN(tAmount, 12, m_IDecpos), RnullS(Dr("rm_nm")), "")

        Next
        ' The last bill's Total row is added even when no rows matched, in which case every figure
        ' is 0. The Grand Total uses the report-wide sums Total and Tax, with the same zero guard.
        ItemPp = (TotalCost - TaxAmt) / IIf(TotalCost = 0, 1, TotalCost) * 100
        Dtable2.Rows.Add("", "Total", "", "", TransformN(ItemPp, 6, 2), TransformN(TotalNp, 12, m_IDecpos), "", "", TransformN(TotalCost, 12, m_IDecpos), "", "*")
        ItemPp = (Total - Tax) / IIf(Total = 0, 1, Total) * 100
        Dtable2.Rows.Add("", "Grand Total", "", "", TransformN(ItemPp, 6, 2), TransformN(TotalGp, 12, m_IDecpos), "", "", TransformN(Total, 12, m_IDecpos), "", "*")

        DgvRpt.DataSource = Dtable2
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
        DgvRpt.ReadOnly = True
        ' s_flg is hidden but must stay in the table, because Calc_Total reads it to pick each
        ' row's style.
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
        ' Must run after binding, since it styles the grid rows created from Dtable2.
        Calc_Total()
    End Sub
    Private Sub Calc_Total()

        ' Cells 0 to 9 are the ten visible columns, and s_flg at index 10 is left alone. Total
        ' rows get steel blue and bill headers get light steel blue, both with white bold text.
        For Each Rochk As DataGridViewRow In DgvRpt.Rows
            If RnullS(DgvRpt.Rows(Rochk.Index).Cells("s_flg").Value) = "*" Then
                For I As Integer = 0 To 9
                    DgvRpt.Rows(Rochk.Index).Cells(I).Style.BackColor = Color.SteelBlue
                    DgvRpt.Rows(Rochk.Index).Cells(I).Style.ForeColor = Color.White
                    DgvRpt.Rows(Rochk.Index).Cells(I).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next

            End If
            If RnullS(DgvRpt.Rows(Rochk.Index).Cells("s_flg").Value) = "#" Then
                For I As Integer = 0 To 9
                    DgvRpt.Rows(Rochk.Index).Cells(I).Style.BackColor = Color.LightSteelBlue
                    DgvRpt.Rows(Rochk.Index).Cells(I).Style.ForeColor = Color.White
                    DgvRpt.Rows(Rochk.Index).Cells(I).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If
        Next
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        ' If Load_Details throws, there is no Finally to re-enable the button, so it stays
        ' disabled.
        Me.BtnGenerate.Enabled = False
        Call Load_Details()
        Me.BtnGenerate.Enabled = True
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        ' Disposing closes the form directly, without the confirmation that Escape asks for.
        Me.Dispose()
    End Sub



    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Clearall()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Me.BtnPrint.Enabled = False
        Call View_SalesJournal()
        Me.BtnPrint.Enabled = True
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim i As Integer
        Dim s As String
        Dim len1 As Integer
        Dim len2 As Integer
        ' GetFiles throws if the Reports folder under the startup path does not exist.
        Dim sdir As String() = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each Str As String In sdir

            If System.IO.File.Exists(Str) Then
                len1 = Len(Str)
                len2 = Len(Application.StartupPath & "\Reports\")
                ' Strips the folder prefix so only the file name is listed. Example:
                ' "<startup>\Reports\REPSALES1.RPT" becomes "REPSALES1.RPT", which
                ' View_SalesJournal later joins back onto the same folder.
                Ctl.Items.Add(Mid(Str, len2 + 1, len1 - len2))
            End If
        Next
    End Sub
    Public Sub View_SalesJournal()
        Dim myform As New Rpt_Viewer
        Dim Global1 As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Servername As String
        Dim DTable As New DataTable
        Dim DTable2 As New DataTable

        ' The printed report takes its rows from GetRepsales, not from the grid's query. The rep
        ' filter is applied below through the report's selection formula, not by skipping rows.
        Csrdatafn.GetRepsales(CDate(Trim(DtpFr.Text)), CDate(Trim(DtpTo.Text)), DTable2, Trim(txtBc.Text))
        Servername = Application.StartupPath
        ' Loads whichever template name is selected in CmbRpt, relative to the Reports folder.
        Global1.Load(Application.StartupPath & "\" & "Reports\" & Me.CmbRpt.Text)
        Global1.SetDataSource(DTable2)
        Global1.SetParameterValue("Firmnm", Trim(m_sFirm))
        Global1.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        Global1.SetParameterValue("Hdg", "Sales Man wise Sales from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtpTo.Value, "dd/MM/yyyy"))
        If Len(Trim(TxtRc.Text)) <> 0 Then
            ' Doubling single quotes keeps the rep code inside the quoted literal of the Crystal
            ' selection formula.
            Global1.RecordSelectionFormula = "{RPT_PURREG;1.Sh_RC}='" & Replace(Trim(TxtRc.Text), "'", "''") & "'"
        End If
        myform.CrptV.ReportSource = Global1
        myform.Show()

    End Sub

    Private Sub txtBc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBc.Validated

    End Sub

    ''' <summary>
    ''' Unlike the rep code, an empty branch code is still looked up. An unknown code cancels
    ''' validation, which keeps focus in the field.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists = True Then
            LblBc.Text = Brdata.Brnm
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        ' F3 opens the rep search for this text box.
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' An empty rep code is allowed and means no rep filter. Any other code must exist, or
        ' focus stays in the field.
        If Len(Trim(TxtRc.Text)) = 0 Then
            Exit Sub
        End If
        Repdatafn.GetRepMas(TxtRc.Text, Repdata)
        If Repdata.CRM_EXIST Then
            LblRc.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub

End Class
End Namespace
