' Builds a purchase register for a date range and branch. Load_Details fetches the bills through
' GetPurchasereg and keeps those of the type picked in CmbTyp. It formats each kept bill with its
' net amount, adds a Total row, and binds the result to RptView. Enter on a register row shows
' DgvItem, and Load_ItemDetails fills it with that bill's lines, found by the hidden s_id, while
' Escape there hides it again. Print fetches the same period again and passes it, without the type
' filter, to the Crystal report purchasereg.rpt with the period and firm as parameters.
Namespace allaNia
''' <summary>
''' Purchase register (Inventory > Reports > Purchase Reports > Purchase Register): the purchase bills
''' (GRN) of the period through ClassPurchaseReportfn.GetPurchasereg, all or of one type, with their
''' totals; Enter on a bill shows its lines. Laid out as its sibling PurchaseRetReg.
''' </summary>
Public Class PurchaseRegNew
    Dim Csrdata As New ClassPurchaseReport
    Dim Csrdatafn As New ClassPurchaseReportfn

    ''' <summary>
    ''' The table behind RptView, rebuilt on each Generate.
    ''' </summary>
    Dim m_Dt As New DataTable
    ''' <summary>
    ''' Running totals of the kept bills. Load_Details resets them, adds each kept bill and uses
    ''' them for the Total row, and Slno numbers the kept bills 1, 2, 3.
    ''' </summary>
    Dim Tamt As Double, Tdis As Double, Ttax As Double, Tadd As Double, Tless As Double, Slno As Double, Tadj As Double, Tcoi As Double
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Public Sub Clearall()
        ' Both dates are set to today, so the register starts on a single day. Cancel calls this
        ' too and leaves the grids as they are.
        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today

    End Sub
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles Me.Load
        DbService1.Url = m_URL
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' Index 0 is "All", so the first Generate lists every purchase type.
        CmbTyp.SelectedIndex = 0
        If m_Sysc.BranchAccounting = True Then
                Me.LblBc.Visible = True : Me.txtBc.Visible = True : Me.lblbr.Visible = True

                ' Len returns a number that VB converts to Boolean, so any non-blank m_BranchCode
                ' counts as true. The box is then fixed to that branch, read-only and out of the
                ' tab order.
                If Len(Trim(m_BranchCode)) Then
                    txtBc.ReadOnly = True
                    txtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    Me.txtBc.TabStop = False
                End If
                ' A user branch also disables the box. Without branch accounting it stays hidden
                ' and keeps the default branch.
                If Len(Trim(m_UserBranch)) Then
                    txtBc.Enabled = False
                End If
            Else
                txtBc.Text = m_DefaultBranch
            End If
    End Sub
    ' BILL DETAILS
    Sub Load_Details()
        Dim DtT As New DataTable
        ' Every column is text. Amounts are stored already formatted by TransformN, so the grid
        ' shows them as given and sorts them as strings.
        m_Dt = New DataTable
        m_Dt.Columns.Add(New DataColumn("s_slno", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_dt", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_grno", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_no", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_bdt", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_sunm", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_amt", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_dis", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_tax", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_add", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_less", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_net", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        m_Dt.Columns.Add(New DataColumn("s_id", GetType(String)))

        Tamt = 0 : Ttax = 0 : Tdis = 0 : Tadd = 0 : Tless = 0 : Slno = 0 : Tcoi = 0 : Tadj = 0
        ' Every bill of the period and branch comes back, and the type filter is applied below
        ' rather than in the call.
        Csrdatafn.GetPurchasereg(Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtpTo.Value, "yyyy-MM-dd"), Trim(txtBc.Text), DtT, DbService1)

        For Each dr As DataRow In DtT.Rows
            ' CmbTyp's index is compared with rh_typ, so list item n (n >= 1) must stand for type
            ' n. For example, index 2 keeps bills with rh_typ 2 and sends the rest to nxt, where
            ' they add nothing to the totals.
            If CmbTyp.SelectedIndex <> 0 Then
                If CmbTyp.SelectedIndex <> rnull(dr("RH_TYP")) Then GoTo nxt
            End If
            ' Slno counts only kept bills, so the numbers run without gaps after filtering.
            Slno = Slno + 1
            Tamt = Tamt + rnull(dr("rh_tot"))
            Ttax = Ttax + rnull(dr("rh_tax"))
            Tdis = Tdis + rnull(dr("rh_disamt"))
            Tadd = Tadd + rnull(dr("rh_add"))
            Tless = Tless + rnull(dr("rh_less"))
            Tadj = Tadj + rnull(dr("rh_adj"))
            Tcoi = Tcoi + rnull(dr("rh_coi"))
            ' Net per bill = tot + tax + add - less - disamt - adj + coi. For example, 1000 + 50
            ' + 10 - 5 - 20 - 0 + 0 = 1035. Data rows carry an empty s_flg and their rh_id in s_id
            ' for the item lookup.
            m_Dt.Rows.Add(Slno, Format(dr("rh_dt"), "dd/MM/yyyy"), _
                          RnullS(dr("rh_grn")), RnullS(dr("rh_rn")), Format(Rnulld(dr("rh_bdt")), "dd/MM/yyyy"), _
                          RnullS(dr("su_nm")), TransformN(rnull(dr("rh_tot")), 12, m_IDecpos, True), _
                          TransformN(rnull(dr("rh_disamt")), 12, m_IDecpos, True), _
                          TransformN(rnull(dr("rh_tax")), 12, m_IDecpos, True), _
                          TransformN(rnull(dr("rh_add")), 12, m_IDecpos, True), _
                          TransformN(rnull(dr("rh_less")), 12, m_IDecpos, True), _
                          TransformN((rnull(dr("rh_tot")) + rnull(dr("rh_tax")) + rnull(dr("rh_add")) - rnull(dr("rh_less")) - rnull(dr("rh_disamt")) - rnull(dr("rh_adj")) + rnull(dr("rh_coi"))), 12, m_IDecpos, True), "", rnull(dr("rh_id")))
nxt:
        Next

        ' The Total row applies the same net formula to the summed columns. It sets s_flg to * and
        ' leaves s_id empty. Because the formula is a plain sum and difference, the total net
        ' equals the sum of the bill nets: for example, 1035 and 500 give 1535.
        m_Dt.Rows.Add("", "Total", "", "", "", "", TransformN(Tamt, 12, m_IDecpos, True), _
                              TransformN(Tdis, 12, m_IDecpos, True), _
                              TransformN(Ttax, 12, m_IDecpos, True), _
                              TransformN(Tadd, 12, m_IDecpos, True), _
                              TransformN(Tless, 12, m_IDecpos, True), _
                              TransformN((Tamt + Ttax + Tadd - Tless - Tdis - Tadj + Tcoi), 12, m_IDecpos, True), "*")

        ' Columns are set up after binding, and every name used below must match a column added to
        ' m_Dt above, or Item raises.
        RptView.ReadOnly = True
        RptView.DataSource = m_Dt
        RptView.EnableHeadersVisualStyles = False
        RptView.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        RptView.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With RptView.Columns
            .Item("s_slno").Width = 30 : .Item("s_slno").HeaderText = "No" : .Item("s_slno").DisplayIndex = 0
            .Item("s_slno").ReadOnly = True
            .Item("s_dt").Width = 100 : .Item("s_dt").HeaderText = "Date" : .Item("s_dt").DisplayIndex = 1
            .Item("s_dt").ReadOnly = True
            .Item("s_grno").Width = 100 : .Item("s_grno").HeaderText = "No" : .Item("s_grno").DisplayIndex = 2
            .Item("s_grno").ReadOnly = True
            ' Bill number, bill date, add and less stay hidden, yet they remain in the table, and
            ' add and less still count in Net.
            .Item("s_no").Width = 100 : .Item("s_no").HeaderText = "Bill No" : .Item("s_no").DisplayIndex = 3 : .Item("s_no").Visible = False
            .Item("s_bdt").HeaderText = "B.Date" : .Item("s_bdt").Width = 100 : .Item("s_bdt").DisplayIndex = 4 : .Item("s_bdt").Visible = False
            .Item("s_sunm").HeaderText = "Supplier" : .Item("s_sunm").Width = 200 : .Item("s_sunm").DisplayIndex = 5 : .Item("s_sunm").Visible = True
            .Item("s_amt").HeaderText = "Amount" : .Item("s_amt").Width = 100 : .Item("s_amt").DisplayIndex = 6 : .Item("s_amt").Visible = True
            .Item("s_amt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_dis").HeaderText = "Discount" : .Item("s_dis").Width = 100 : .Item("s_dis").DisplayIndex = 7
            .Item("s_dis").ReadOnly = True : .Item("s_dis").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_dis").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            .Item("s_tax").HeaderText = "Tax" : .Item("s_tax").Width = 100 : .Item("s_tax").DisplayIndex = 8

            ' Tax shows only when m_Sysc.Tax is not zero.
            If m_Sysc.Tax = 0 Then .Item("s_tax").Visible = False Else .Item("s_tax").Visible = True

            .Item("s_tax").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_tax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_add").HeaderText = "Add" : .Item("s_add").Width = 100 : .Item("s_add").DisplayIndex = 9 : .Item("s_add").Visible = False
            .Item("s_add").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_add").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_less").HeaderText = "less" : .Item("s_less").Width = 100 : .Item("s_less").DisplayIndex = 10 : .Item("s_less").Visible = False
            .Item("s_less").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_less").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_net").HeaderText = "Net" : .Item("s_net").Width = 100 : .Item("s_net").DisplayIndex = 11
            .Item("s_net").ReadOnly = True : .Item("s_net").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_net").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' s_flg and s_id stay hidden. s_id carries rh_id for Load_ItemDetails.
            .Item("s_flg").HeaderText = "f" : .Item("s_flg").Width = 100 : .Item("s_flg").DisplayIndex = 12
            .Item("s_flg").Visible = False
            .Item("s_id").DisplayIndex = 13 : .Item("s_id").Visible = False

        End With
        Calc_Total()
    End Sub
    ''''_________________TRANSDETAILS________________
    Sub Load_ItemDetails()
        ' Fills DgvItem with one formatted row per line of the bill whose rh_id is in the current
        ' register row's hidden s_id.
        Dim dt As New DataTable : Dim DtT As New DataTable : Dim i As Integer = 0
        DtT = New DataTable
        DtT.Columns.Add(New DataColumn("s_slno", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_code", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_pmnm", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_prt", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_srt", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_mrp", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_nrt", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_qty", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_amt", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_dis", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_tax", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_frq", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_repl", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_sho", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_bn", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_ptax", GetType(String)))
        DtT.Columns.Add(New DataColumn("s_stax", GetType(String)))
        ' The id is read from the current row of RptView, so this must run after the Enter check
        ' that a current row exists.
        Csrdatafn.GetPurchaseregdet(rnull(RptView.CurrentRow.Cells("s_id").Value), dt, Trim(txtBc.Text), DbService1)

        For Each dr As DataRow In dt.Rows
            i = i + 1

            ' Qty keeps three decimals, free and replacement quantities none, and purchase tax
            ' percentage two. Other amounts use m_IDecpos. s_sho is always 0, and s_stax is filled
            ' from rd_tpsp.
            DtT.Rows.Add(i, RnullS(dr("rd_pc")), RnullS(dr("pm_nm")), _
                         TransformN(rnull(dr("rd_prt")), 10, m_IDecpos, True), TransformN(rnull(dr("rd_srt")), 10, m_IDecpos, True), _
                         TransformN(rnull(dr("rd_mrp")), 10, m_IDecpos, True), TransformN(rnull(dr("rd_nrt")), 10, m_IDecpos, True), _
                         TransformN(rnull(dr("rd_qty")), 10, 3, True), _
                         TransformN(rnull(dr("rd_amt")), 12, m_IDecpos, True), _
                         TransformN(rnull(dr("rd_disamt")), 10, m_IDecpos, True), _
                         TransformN(rnull(dr("rd_taxamt")), 10, m_IDecpos, True), _
                         TransformN(rnull(dr("rd_frq")), 5, 0, True), _
                         TransformN(rnull(dr("rd_repl")), 6, 0, True), 0, _
                         RnullS(dr("rd_bn")), TransformN(rnull(dr("rd_ptax")), 6, 2, True), _
                         TransformN(rnull(dr("rd_tpsp")), 10, m_IDecpos, True))


        Next
        ' As in Load_Details, columns are set up after binding and their names must match those
        ' added to DtT.
        DgvItem.ReadOnly = True
        DgvItem.DataSource = DtT
        DgvItem.EnableHeadersVisualStyles = False
        DgvItem.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvItem.Columns
            .Item("s_slno").Width = 30 : .Item("s_slno").HeaderText = "No" : .Item("s_slno").DisplayIndex = 0
            .Item("s_slno").ReadOnly = True
            .Item("s_code").Width = 100 : .Item("s_code").HeaderText = "Code" : .Item("s_code").DisplayIndex = 1
            .Item("s_code").ReadOnly = True
            .Item("s_pmnm").Width = 250 : .Item("s_pmnm").HeaderText = "Item" : .Item("s_pmnm").DisplayIndex = 2
            .Item("s_pmnm").ReadOnly = True
            .Item("s_prt").Width = 100 : .Item("s_prt").HeaderText = "By.rate" : .Item("s_prt").DisplayIndex = 3
            .Item("s_prt").ReadOnly = True
            .Item("s_srt").HeaderText = "Se.Rate" : .Item("s_srt").Width = 100 : .Item("s_srt").DisplayIndex = 4
            .Item("s_srt").ReadOnly = True
            .Item("s_mrp").HeaderText = "M.R.P" : .Item("s_mrp").Width = 100 : .Item("s_mrp").DisplayIndex = 5 : .Item("s_mrp").Visible = True
            .Item("s_nrt").HeaderText = "Net.Rate" : .Item("s_nrt").Width = 100 : .Item("s_nrt").DisplayIndex = 6 : .Item("s_nrt").Visible = True
            .Item("s_nrt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_nrt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_qty").HeaderText = "Qty" : .Item("s_qty").Width = 100 : .Item("s_qty").DisplayIndex = 7 : .Item("s_qty").Visible = True
            .Item("s_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_amt").HeaderText = "Amount" : .Item("s_amt").Width = 100 : .Item("s_amt").DisplayIndex = 8
            .Item("s_amt").ReadOnly = True : .Item("s_amt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_dis").HeaderText = "Dis" : .Item("s_dis").Width = 100 : .Item("s_dis").DisplayIndex = 9
            .Item("s_dis").ReadOnly = True : .Item("s_dis").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_dis").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_tax").HeaderText = "Tax" : .Item("s_tax").Width = 100 : .Item("s_tax").DisplayIndex = 10
            .Item("s_tax").ReadOnly = True : .Item("s_tax").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_tax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_frq").HeaderText = "Free" : .Item("s_frq").Width = 100 : .Item("s_frq").DisplayIndex = 11
            .Item("s_frq").ReadOnly = True : .Item("s_frq").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_frq").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_repl").HeaderText = "Repl" : .Item("s_repl").Width = 100 : .Item("s_repl").DisplayIndex = 12
            .Item("s_repl").ReadOnly = True : .Item("s_repl").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_repl").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_sho").HeaderText = "Short" : .Item("s_sho").Width = 100 : .Item("s_sho").DisplayIndex = 13 : .Item("s_sho").Visible = False
            .Item("s_sho").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_sho").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_bn").HeaderText = "Batch" : .Item("s_bn").Width = 100 : .Item("s_bn").DisplayIndex = 14 : .Item("s_bn").Visible = False

            .Item("s_ptax").HeaderText = "Pu.Tax%" : .Item("s_ptax").Width = 100 : .Item("s_ptax").DisplayIndex = 15
            .Item("s_ptax").ReadOnly = True : .Item("s_ptax").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_ptax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            .Item("s_stax").HeaderText = "S.Tax%" : .Item("s_stax").Width = 100 : .Item("s_stax").DisplayIndex = 16
            .Item("s_stax").ReadOnly = True : .Item("s_stax").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_stax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            ' In this one-line If every statement after Then belongs to the condition, so without
            ' tax both tax percentages, tax amount and replacement columns hide together.
            If m_Sysc.Tax = 0 Then .Item("s_stax").Visible = False : .Item("s_ptax").Visible = False : .Item("s_tax").Visible = False : .Item("s_repl").Visible = False
        End With
       
        ' Focus moves into the item grid, so its Escape handler can hide it and return to the
        ' register.
        DgvItem.Focus()
    End Sub
    Private Sub Calc_Total()
    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click
         ' Generate is disabled while the register loads, so a second click cannot start another
         ' load.
         BtnGenerate.Enabled = False
        Load_Details()
         BtnGenerate.Enabled = True

    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        ' Dispose closes the form and releases it, together with its grids and tables.
        Me.Dispose()

    End Sub
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        Clearall()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BtnPrint.Enabled = False
        View_SalesJournal()
        BtnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Fetches the period's bills again and shows them in purchasereg.rpt. CmbTyp is not applied,
    ''' so the report lists every type whatever the screen shows.
    ''' </summary>
    Sub View_SalesJournal()
        Dim Newform As New Rpt_Viewer
        Dim dt1, dt2 As New DataTable
        Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        dt1 = New DataTable : dt2 = New DataTable
        Csrdatafn.GetPurchasereg(Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtpTo.Value, "yyyy-MM-dd"), Trim(txtBc.Text), dt2, DbService1)

        ' The report is read from the Reports folder under the start folder. Its parameters
        ' DateFrom, Dateto, Firm and Firmadd are set by name.
        rptDocument.Load(Application.StartupPath & "\Reports\" & "purchasereg.rpt")
        rptDocument.SetDataSource(dt2)
        ' The dates are passed as the pickers' displayed text, not as date values.
        rptDocument.SetParameterValue("DateFrom", Trim(DtpFr.Text))
        rptDocument.SetParameterValue("Dateto", Trim(DtpTo.Text))
        rptDocument.SetParameterValue("Firm", Trim(m_sFirm))
        rptDocument.SetParameterValue("Firmadd", Trim(m_sFirmAdd))

        Newform.CrptV.ReportSource = rptDocument
        ' The viewer opens as a separate, non-modal window.
        Newform.Show()
    End Sub

    Private Sub DgvItem_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvItem.KeyDown
         ' Escape hides the item grid and puts focus back on the register row that opened it.
         If e.KeyCode = Keys.Escape Then
            DgvItem.Visible = False
            RptView.Focus()
        End If
    End Sub

    ''' <summary>
    ''' AndAlso keeps Enter on a grid without a current row from reaching Load_ItemDetails, which
    ''' reads CurrentRow.
    ''' </summary>
    Private Sub RptView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles RptView.KeyDown
        ' Enter shows the item grid over the register and fills it with the current bill's
        ' lines.
        If e.KeyCode = Keys.Enter AndAlso RptView.CurrentRow IsNot Nothing Then
            DgvItem.Visible = True
            Load_ItemDetails()
        End If
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        ' Errors from the branch search are ignored, so a failing search leaves the box as it was.
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc)

    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' A blank box is looked up like any other code rather than refused outright. An unknown
        ' branch cancels without a message, and a known one shows its name.
        On Error Resume Next
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then
            e.Cancel = True
        Else
            LblBc.Text = Brdata.Brnm
        End If
    End Sub

End Class
End Namespace
