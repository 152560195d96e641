' Shows two views of one product's data on this form. Load_Details fills the DgvRpt grid with
' per-batch stock rows for the code in txtcode. BtnPrint_Click asks the web service for a stock
' ledger and passes the result to GridV through the shared M_Dt field. Get_Salesledger binds a
' bill's detailed lines to GridControl1/LedView, grouped on its first column with group and footer
' sums, and sets Ledflg so that Escape no longer closes the form. Quantity columns take their
' decimal count from m_Iqtypos and money columns from m_IDecpos, and F5/F6 call the generate and
' print handlers only when a code has been entered.
Imports System.Drawing.Printing
Imports DevExpress.Data
Imports DevExpress.XtraGrid

Namespace allaNia
Partial Public Class Pquery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the sales register table that Get_Salesledger binds.
    ''' </summary>
    Dim Psrdatafn As New ClassPurchaseReportfn
    ''' <summary>
    ''' Reset to 0 in BtnPrint_Click before each ledger fetch.
    ''' </summary>
    Dim Crow As Double
    ''' <summary>
    ''' Replaced on every print request with the first table of the returned dataset, just before
    ''' GridV is called.
    ''' </summary>
    Dim M_Dt As New DataTable
    Private Ledcode As String
    ''' <summary>
    ''' Set True once bill details are shown; while it is True, Escape in SalesJournal_KeyDown takes
    ''' no action.
    ''' </summary>
    Private Ledflg As Boolean

    ''' <summary>
    ''' code is what GetSalesregdet uses to fill LedSum, but the print header further down uses
    ''' Ledcode, so Ledcode must already hold the matching bill number before this is called.
    ''' </summary>
    Private Sub Get_Salesledger(ByVal code As Double)
        Dim LedSum As DataTable = New DataTable
        Dim LedDS As DataSet = New DataSet
        Dim i As Int32

        Ledflg = True
        Psrdatafn.GetSalesregdet(code, LedSum, "", Me.DbService1)

        i = 0
        ' Clearing the columns before rebinding makes the view rebuild them from LedSum's schema;
        ' every named lookup below assumes LedSum has the Free, Code, Product, Qty, Rate, Pack,
        ' Amount, Discount, Tax and Net columns.
        LedView.Columns.Clear()
        GridControl1.DataSource = LedSum
        GridControl1.MainView = LedView
        LedView.Columns("Free").Visible = False
        LedView.Columns("Code").Visible = False
        LedView.Columns("Product").Width = 200

        LedView.Columns("Qty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Str puts a leading space before positive numbers, hence the Trim: with m_Iqtypos = 2,
        ' Str gives " 2", Trim gives "2", and the format becomes "N2", so 1234.5 shows as
        ' 1,234.50.
        LedView.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Pack").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Tax").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Net").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Net").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        ' Printed output gets the firm name on one line and the bill heading with Ledcode on the
        ' next.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbNewLine & "Sales Register Detailed of Bill No. " & Ledcode

        LedView.GroupSummary.Clear()
        ' Amount, Discount, Tax and Net each get two sums: a group summary shown in that column's
        ' group footer and a column summary for the grand total. Only Amount's text carries a
        ' "Total" label; with m_IDecpos = 2 it reads "Total {0:n2}".
        Dim criteriaItem As New GridGroupSummaryItem()

        criteriaItem.FieldName = "Amount"
        criteriaItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        criteriaItem.ShowInGroupColumnFooter = LedView.Columns("Amount")
        criteriaItem.DisplayFormat = "Total {0:n" & m_IDecpos.ToString & "}"
        LedView.GroupSummary.Add(criteriaItem)
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"

        Dim criteriaItem1 As New GridGroupSummaryItem()
        criteriaItem1.FieldName = "Discount"
        criteriaItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        criteriaItem1.ShowInGroupColumnFooter = LedView.Columns("Discount")
        criteriaItem1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        LedView.GroupSummary.Add(criteriaItem1)
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim criteriaItem2 As New GridGroupSummaryItem()
        criteriaItem2.FieldName = "Tax"
        criteriaItem2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        criteriaItem2.ShowInGroupColumnFooter = LedView.Columns("Tax")
        criteriaItem2.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        LedView.GroupSummary.Add(criteriaItem2)
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Dim criteriaItem3 As New GridGroupSummaryItem()
        criteriaItem3.FieldName = "Net"
        criteriaItem3.SummaryType = DevExpress.Data.SummaryItemType.Sum
        criteriaItem3.ShowInGroupColumnFooter = LedView.Columns("Net")
        criteriaItem3.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        LedView.GroupSummary.Add(criteriaItem3)
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        ' Grouping on the first column of LedSum is what gives the group summaries above their
        ' groups; without it only the column totals would appear.
        LedView.Columns(0).GroupIndex = 0

        ' Expands every group so detail rows are visible at once instead of collapsed group rows.
        LedView.ExpandAllGroups()


    End Sub
    ''' <summary>
    ''' Escape asks before closing only while Ledflg is False; DefaultButton2 makes No the default
    ''' answer, so pressing Enter on the prompt keeps the form open.
    ''' </summary>
    Private Sub SalesJournal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then

                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                End If

            Else



            End If


        ElseIf e.KeyCode = Keys.F5 Then
            ' Trim makes a code made only of spaces count as empty, so F5 does nothing in that
            ' case.
            If Len(Trim(txtcode.Text)) <> 0 Then
                Me.BtnGenerate_Click(Me, e)
            End If


        ElseIf e.KeyCode = Keys.F6 Then
            If Len(Trim(txtcode.Text)) <> 0 Then
                Me.BtnPrint_Click(Me, e)
            End If

        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep their own Enter behaviour (click, row move); on every other
            ' control Enter is turned into Tab to move focus forward.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If

            SendKeys.Send("{tab}")

        End If

    End Sub
    ''' <summary>
    ''' Tax fields are hidden when m_Sysc.Tax is 0, and the cost fields are masked with asterisks
    ''' when m_ShowCost is 0. Clearall runs before the prefill from m_globalPmcod so the prefilled
    ''' code is not wiped.
    ''' </summary>
    Private Sub SalesJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SeaString = ""


        If m_Sysc.Tax = 0 Then
            Lblptax.Visible = False
            Lblstax.Visible = False
            TxtPtax.Visible = False
            TxtStax.Visible = False
        End If

        If m_ShowCost = 0 Then
            txtbyrate.PasswordChar = "*"
            TxtInvRate.PasswordChar = "*"
            TxtMarg.PasswordChar = "*"
        End If


        Call Clearall()
        If Trim(m_globalPmcod) <> "" Then
            txtcode.Text = m_globalPmcod
            ' Calls the validating handler directly with a Nothing argument so the same lookup
            ' runs as when the user leaves the code box.
            Call txtcode_Validating(Me, Nothing)
        End If


    End Sub
    ''' <summary>
    ''' Unbinding first drops the previous columns. GetStoMas then fills stkdt for the code in
    ''' txtcode, and every column named below must exist in stkdt.
    ''' </summary>
    Public Sub Load_Details()

        Dim stkdt As New DataTable

        DgvRpt.DataSource = Nothing

        stodatafn.GetStoMas(txtcode.Text, stodata, stkdt)
        DgvRpt.DataSource = stkdt

        With DgvRpt
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.White

            .DefaultCellStyle.ForeColor = Color.Black

            ' With the whole grid read-only, the per-column ReadOnly settings below cannot make
            ' any column editable.
            .ReadOnly = True

            With .Columns
                .Item("st_id").Width = 70
                .Item("st_id").HeaderText = "Id"
                .Item("st_id").DisplayIndex = 0
                .Item("st_id").Visible = False
                .Item("st_bn").Width = 100
                .Item("st_bn").HeaderText = "Batch No"
                .Item("st_bn").DisplayIndex = 1

                .Item("st_nrt").Visible = False
                .Item("st_mrp").Visible = False
                .Item("st_god").Visible = False
                .Item("st_crt").Visible = False
                .Item("st_wrt").Visible = False
                .Item("st_tps").Visible = False
                .Item("st_barcode").Visible = False
                .Item("st_ptax").Visible = False
                .Item("st_flg").Visible = False
                .Item("st_mbarcode").Visible = False
                .Item("st_sho").Visible = False
                .Item("st_vn").Visible = False

                .Item("st_qty").Width = 60
                .Item("st_qty").HeaderText = "Quantity"
                .Item("st_qty").ReadOnly = True
                .Item("st_qty").DisplayIndex = 4
                .Item("st_qty").DefaultCellStyle.Format = "N0"
                .Item("st_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

                .Item("st_prt").Width = 70
                .Item("st_prt").HeaderText = "Buy.Rate"
                .Item("st_prt").ReadOnly = True
                .Item("st_prt").DisplayIndex = 5
                .Item("st_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' Buy rate uses m_IDecpos decimals, for example "N2" when it is 2. It is hidden
                ' when m_ShowCost is 0, matching the masked cost boxes set up in
                ' SalesJournal_Load.
                .Item("st_prt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                If m_ShowCost = 0 Then
                    .Item("st_prt").Visible = False
                End If

                .Item("st_srt").Width = 70
                .Item("st_srt").HeaderText = "Se.Rate"
                .Item("st_srt").DisplayIndex = 6
                .Item("st_srt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
                .Item("st_srt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_srt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight


                .Item("st_repl").Width = 60
                .Item("st_repl").HeaderText = "Repl"
                .Item("st_repl").ReadOnly = True
                .Item("st_repl").DisplayIndex = 8
                .Item("st_repl").DefaultCellStyle.Format = "N0"
                .Item("st_repl").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_repl").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight


                .Item("st_fq").Width = 60
                .Item("st_fq").HeaderText = "Free"
                .Item("st_fq").ReadOnly = True
                .Item("st_fq").DisplayIndex = 9
                .Item("st_fq").DefaultCellStyle.Format = "N0"
                .Item("st_fq").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_fq").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight


                .Item("st_rn").Width = 70
                .Item("st_rn").HeaderText = "Bill NO"
                .Item("st_rn").ReadOnly = True
                .Item("st_rn").DisplayIndex = 10

                .Item("st_bdt").Width = 75
                .Item("st_bdt").HeaderText = "Bill Date"
                .Item("st_bdt").ReadOnly = True
                .Item("st_bdt").DisplayIndex = 11

                .Item("st_dt").Width = 75
                .Item("st_dt").HeaderText = "Inw Date"
                .Item("st_dt").ReadOnly = True
                .Item("st_dt").DisplayIndex = 12

                .Item("st_rqty").Width = 70
                .Item("st_rqty").HeaderText = "Rcd.Qty"
                .Item("st_rqty").ReadOnly = True
                .Item("st_rqty").DisplayIndex = 13
                .Item("st_rqty").DefaultCellStyle.Format = "N0"
                .Item("st_rqty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("st_rqty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight


                .Item("st_sup").Width = 60
                .Item("st_sup").HeaderText = "Supp"
                .Item("st_sup").ReadOnly = True
                .Item("st_sup").DisplayIndex = 14


                .Item("su_nm").Width = 150
                .Item("su_nm").HeaderText = "Supplier"
                .Item("su_nm").ReadOnly = True
                .Item("su_nm").DisplayIndex = 15

                .Item("st_vn").ReadOnly = True


            End With
        End With
    End Sub
    ''' <summary>
    ''' Only styles rows, computing nothing. Rows whose s_flg value, as returned by RnullS, is "*"
    ''' get a bold white-on-steel-blue look, and rows flagged "#" get a bold look in lighter
    ''' colours. The grid must have an s_flg column and at least eight columns, because cells 0 to 7
    ''' are styled by index.
    ''' </summary>
    Private Sub Calc_Total()

        Dim Row As DataGridViewRow
        Dim cels As Integer
        For Each Row In DgvRpt.Rows
            If RnullS(DgvRpt.Rows(Row.Index).Cells("s_flg").Value) = "*" Then
                For cels = 0 To 7
                    DgvRpt.Rows(Row.Index).Cells(cels).Style.BackColor = Color.SteelBlue
                    DgvRpt.Rows(Row.Index).Cells(cels).Style.ForeColor = Color.White
                    ' Each styled cell gets its own bold Font built from the grid's font.
                    DgvRpt.Rows(Row.Index).Cells(cels).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)

                Next

            End If
            If RnullS(DgvRpt.Rows(Row.Index).Cells("s_flg").Value) = "#" Then
                For cels = 0 To 7
                    DgvRpt.Rows(Row.Index).Cells(cels).Style.BackColor = Color.LightSteelBlue
                    DgvRpt.Rows(Row.Index).Cells(cels).Style.ForeColor = Color.MidnightBlue
                    DgvRpt.Rows(Row.Index).Cells(cels).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)

                Next

            End If

        Next

    End Sub


    ''' <summary>
    ''' The button stays disabled while Load_Details runs so repeated clicks cannot start
    ''' overlapping loads. PnlTrn is hidden so the stock grid is not covered.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        BtnGenerate.Enabled = False
        PnlTrn.Visible = False
        Call Load_Details()
        BtnGenerate.Enabled = True


    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        ' Disposing closes the form directly, without the confirmation that Escape shows.
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Shows PnlTrn and clears the columns of both DevExpress views. It also unbinds GridControl1
    ''' so the next binding rebuilds columns for the ledger table instead of keeping the bill-detail
    ''' layout.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PnlTrn.Visible = True

        Dim StockInfo As DataTable = New DataTable
        Dim ds As DataSet = New DataSet
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing

        Crow = 0
        M_Dt.Clear()
        ' A fresh table is assigned, so the Clear above only empties the old instance before it is
        ' replaced.
        M_Dt = New DataTable

        Me.DbService1.Url = m_URL
        ' Sends three dates in yyyy/MM/dd form: the day before m_Sysc.AcStartDate, AcStartDate
        ' itself, and m_Date. The trimmed product code and an empty string are sent along with
        ' them, against the service at m_URL.
        ds = Me.DbService1.fvGetProdStockLEDGER(m_InvConstring, Format(DateAdd("d", -1, m_Sysc.AcStartDate), "yyyy/MM/dd"), Format(m_Sysc.AcStartDate, "yyyy/MM/dd"), Format(m_Date, "yyyy/MM/dd"), Trim(txtcode.Text), "", "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        ' Only the first table of the returned dataset is used; any other tables are ignored.
        M_Dt = ds.Tables(0)
        Call GridV()

    End Sub

End Class
End Namespace
