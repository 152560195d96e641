' Builds an outstanding-payment report in a DevExpress grid and lets the user print, export or
' mail it. Generating calls the web service's fvGetAcpay for a branch, an as-of date and an
' optional account, keeps only the rows that pass the unadjusted, cheque-date and minimum-days
' tests, and copies them into M_Dt, which becomes the grid's data source with group and total
' summaries. Saved layouts stored under the key "OVDPAYABLE" decide which columns show, in what
' order, at what width and with what grouping. Get_report refills that list after each save or
' delete. GrpString is filled by the display-text handler and then saved with the layout. Crow
' holds the focused row for the click and Enter handlers, and Twidth, the summed width of the
' applied layout, decides page orientation when printing.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraPrinting
Imports allaNia.ModuleSrch
Imports System.ComponentModel
Imports DevExpress.XtraGrid.GridControl
Imports DevExpress.XtraGrid.Views.Grid.GridView
Imports DevExpress.XtraGrid.Columns.GridColumn
Namespace allaNia
Public Class OutPayNew
    ''' <summary>
    ''' Holds "|&lt;column&gt;-&lt;groupIndex&gt;" tokens. GridView1_CustomColumnDisplayText adds
    ''' and removes them, and Btnsave_Click passes the result to UPDATE_REPORTFORMAT.
    ''' </summary>
    Dim GrpString As String
    ''' <summary>
    ''' Total of the RF_WIDTH values of the applied layout. It is zero for the default format, and
    ''' PrintInitialize switches to portrait when it is non-zero and below 700.
    ''' </summary>
    Dim Twidth As Integer
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    Private ListDt As New DataTable
    Private ListString As String
    ''' <summary>
    ''' When either flag is set, Escape does not offer to close the form, and ExportTo writes
    ''' SchView or LedView instead of GridView1.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row. FocusedRowChanged sets it, and the Click and Enter
    ''' handlers read it.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Report table that Load_Details rebuilds on every run. It is bound to GridControl1 and is
    ''' also passed to the layout save routine.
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
    ''' Ccol receives the visible index of the focused column from FocusedColumnChanged.
    ''' </summary>
    Dim Ccol, Srow, Scol, Lrow, Lcol As Integer
    Private Ldt As New DataTable
    Dim Grdata As New ClassGrmas
    Dim Grdatafn As New ClassGrmasFn

    ''' <summary>
    ''' Stores the current grid layout and grouping string under the report key, then reloads the
    ''' layout list so the new name appears. Reloading selects the first entry again.
    ''' </summary>
    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        Module1.UPDATE_REPORTFORMAT(GrpString, "OVDPAYABLE", M_Dt, GridView1)
        Get_report()

    End Sub
    ''' <summary>
    ''' The default entry is only added locally by Get_report, so it is never sent to the delete
    ''' routine.
    ''' </summary>
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim Ds As New DataSet
        If Trim(CmbRpt.Text) = "Z-Default Format" Then Exit Sub
        Call del_reportformat("OVDPAYABLE", CmbRpt.Text)
        Get_report()
    End Sub
    ''' <summary>
    ''' Lists the stored layout names, then appends "Z-Default Format" last and selects index 0.
    ''' With stored layouts A and B the list becomes A, B, Z-Default Format and A is selected. With
    ''' none stored, the default is selected.
    ''' </summary>
    Private Sub Get_report()
        Dim ds As New DataSet
        Dim dr As DataRow
        CmbRpt.Items.Clear()
        ds = GET_REPORTFORMAT("OVDPAYABLE", "")
        For Each dr In ds.Tables(0).Rows
            CmbRpt.Items.Add(Trim(RnullS(dr("RF_NAME"))))
        Next
        CmbRpt.Items.Add("Z-Default Format")
        CmbRpt.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Only the as-of date is reset, to today.
    ''' </summary>
    Sub Clearall()
        MskDtt.Value = Date.Today
    End Sub
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Escape asks to close only when neither view flag is set, otherwise it clears Schflg. Enter
    ''' acts as Tab except on buttons and DataGridViews. F3 opens the grid's find panel unless the
    ''' account code box has focus, where F3 runs the account search instead.
    ''' </summary>
    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is System.Windows.Forms.Button Or TypeOf ActiveControl Is System.Windows.Forms.DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            If TxtCode.Focused = False Then GridView1.ShowFindPanel()
        End If
    End Sub

    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The panel and grid sizes are taken from the form after it is set to the screen's working
        ' area, leaving room for the bottom panel.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height - 50
        PnlBottom.Top = Me.Height - (PnlBottom.Height + 100)
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' Runs only when the default branch itself is blank, and then also fills the date text.
        If Len(Trim(txtBc.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtt.Text = Date.Today
        End If
        ' The branch fields are shown only under branch accounting. A fixed branch code locks the
        ' box and removes it from the tab order, and a user branch disables the box.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        End If
        ' The name lookup runs after the branch code has its final value, so the label matches the
        ' code that is shown.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
        Get_report()
    End Sub


    ''' <summary>
    ''' BtnPrint.Tag works as a toggle. A call with an empty tag sets 8-unit margins and orientation
    ''' and marks the tag "Y". The next call, unless BtnMail.Tag is "Y", clears the tag and leaves
    ''' the page settings untouched. So, outside mailing, every second call is skipped.
    ''' </summary>
    Private Sub GridView1_PrintInitialize(sender As Object, e As DevExpress.XtraGrid.Views.Base.PrintInitializeEventArgs) Handles GridView1.PrintInitialize
        Dim ps As PrintingSystemBase = CType(e.PrintingSystem, PrintingSystemBase)
        If BtnPrint.Tag = "Y" And BtnMail.Tag <> "Y" Then
            BtnPrint.Tag = ""
            Exit Sub
        End If
        ps.PageSettings.TopMargin = 8
        ps.PageSettings.BottomMargin = 8
        ps.PageSettings.LeftMargin = 8
        ps.PageSettings.RightMargin = 8
        ps.PageSettings.Landscape = True
        ' Landscape is the default. A layout with widths 200 + 80 + 300 = 580 prints portrait. The
        ' default format leaves Twidth at 0 and stays landscape.
        If Twidth <> 0 Then
            If Twidth < 700 Then ps.PageSettings.Landscape = False
        End If
        BtnPrint.Tag = "Y"
    End Sub

    ''' <summary>
    ''' F3 opens the group search, which fills TxtGc.
    ''' </summary>
    Private Sub TxtGc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtGc)
        End If
    End Sub

    ''' <summary>
    ''' A blank group is accepted and means no group filter. An unknown code cancels validation so
    ''' focus stays, and a known one shows its name.
    ''' </summary>
    Private Sub TxtGc_Validating(sender As Object, e As CancelEventArgs) Handles TxtGc.Validating
        If Trim(TxtGc.Text) = "" Then Exit Sub
        Grdatafn.GetGrmas(Trim(TxtGc.Text), Grdata, DbService1)
        If Grdata.GrExists = True Then
            LblGc.Text = Grdata.Grnm
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the report. It clears the grid, defines M_Dt, fetches rows from the service,
    ''' filters them and adds them to M_Dt, binds the grid, applies the group filter, formats
    ''' columns and summaries, and finally applies the selected saved layout. The columns named
    ''' below must exist in M_Dt, because the formatting code looks them up by name.
    ''' </summary>
    Private Sub Load_Details()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim lvl, Lcd As Integer
        Dim omnth, ochqnat, oqty, bala, chqcount, Gbal As Double
        Dim Dtf, Dtt, bdt As Date
        Dim mQ1, mQ2, mQ3 As String, procind As Integer, cheqpendt, Prtflg As Boolean
        Dim record_found As Boolean, rct, pym As Double
        Dim bcd As String
        Dim flt As String, st As String, ll As Integer
        Dim Onos As Double
        Dim Rowcount, nod, iOld As Integer
        Dim Ds As New DataSet
        Dim Pd As Date
        Dim Pay, RctDate, Xdate As Date
        Dim Flg1, Flg2, Flg3, Tc, Prd, VouTyp, vou As String
        Dim itm_tot, dbl_TmpQty, dbl_TmpAmount, bf1 As Double
        Dim Botflg As String
        Dim Grpstr, Acname As String
        Grpstr = ""
        Dim DtG As New DataTable
        bcd = "": Acname = ""
        lvl = 0: Tpay = 0
        ' A new table on each run drops the previous rows and the SubTotal column added after
        ' filling. Rows.Add below passes values by position, so the column order here is a
        ' contract.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("GroupCode", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("GroupName", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Party", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Billno", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("BillDate", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Amount", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Balance", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Days", GetType(Integer)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        ' The service gets the as-of date as yyyy-MM-dd, the trimmed branch, the account code
        ' (which may be blank) and "O" when OptBill is checked, otherwise "L".
        Ds = DbService1.fvGetAcpay(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"))
        DtG = Ds.Tables(0)
            For Each row As DataRow In DtG.Rows
                ' Rows whose tc is "2" are dropped unless ChkUnadj is checked.
                If ChkUnadj.Checked = False Then If Trim(RnullS(row("tc"))) = "2" Then Continue For
                ' With ChkDt checked, tc "1" rows whose LE_CHDT is after DtpChdt are skipped. If
                ' the comparison throws, the error is swallowed and the row is kept.
                If ChkDt.Checked = True Then
                    If Trim(RnullS(row("tc"))) = "1" Then
                        Try
                            If row("LE_CHDT") > DtpChdt.Value Then Continue For
                        Catch ex1 As Exception
                        End Try
                    End If
                End If
                ' Days are counted from bdate to the as-of date, or from le_chdt when ChkDt is
                ' checked. For example, bdate 1 March with an as-of date of 31 March gives 30.
                lvl = DateDiff(DateInterval.Day, row("bdate"), MskDtt.Value)
                If ChkDt.Checked = True Then lvl = DateDiff(DateInterval.Day, row("le_chdt"), MskDtt.Value)
                ' When Txtnod is blank or zero, nod stays 0 and only rows with negative days,
                ' dated after the as-of date, are dropped. When Txtnod is non-zero, a non-zero
                ' ac_crp on the row replaces it. With Txtnod 30, ac_crp 45 and 40 days, the row is
                ' skipped. With ac_crp 0, the same row is kept.
                nod = Val(Txtnod.Text)
                If Val(Txtnod.Text) <> 0 Then
                    If rnull(row("ac_crp")) <> 0 Then
                        nod = rnull(row("ac_crp"))
                    Else
                        nod = Val(Txtnod.Text)
                    End If
                End If
                If lvl < nod Then Continue For
                Acname = Trim(RnullS(row("ac_nm"))) + " " + Trim(RnullS(row("ac_pl")))

                ' Values follow the column order defined above. Amount comes from le_amt and
                ' Balance from amount, each passed through TransformN with m_IDecpos and read back
                ' with Val. BillDate shows LE_CHDT, Days is lvl, and the three hidden columns get
                ' empty strings.
                M_Dt.Rows.Add(RnullS(row("GR_COD")), RnullS(row("GR_NM")), Trim(RnullS(row("ac_cod"))), Acname, _
                              Format(row("bdate"), "dd/MM/yyyy"), _
                              RnullS(row("billno")), Format(Rnulld(row("LE_CHDT")), "dd/MM/yyyy"), _
                              Val(TransformN(rnull(row("le_amt")), 13, m_IDecpos, True, "")), _
                               Val(TransformN(rnull(row("amount")), 13, m_IDecpos, True, "")), lvl, _
                               "", "", "")
            Next row

            ' SubTotal is added after filling, so every row starts with no value there. Because
            ' the column collection is cleared before binding, the grid generates a column for
            ' each M_Dt column, which the name lookups below depend on.
            M_Dt.Columns.Add(New DataColumn("SubTotal", GetType(Boolean)))
            GridView1.Columns.Clear()
            GridControl1.MainView = GridView1
            GridControl1.DataSource = M_Dt
            GridView1.ShowFindPanel()
        

        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False

        ' The group code filters the view, not M_Dt, so the table still holds every group and
        ' removing the filter shows them again.
        If Trim(TxtGc.Text) <> "" Then
            Dim operator1 As DevExpress.Data.Filtering.CriteriaOperator = DevExpress.Data.Filtering.CriteriaOperator.Parse("GroupCode = '" & Trim(TxtGc.Text) & "'")

            GridView1.ActiveFilterCriteria = operator1
        End If

        ' Amount and Balance use m_IDecpos decimals and are right-aligned with sorting turned off.
        ' Days uses whole numbers.
        GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Amount").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Amount").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Balance").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Balance").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        GridView1.Columns("Days").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Days").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Days").DisplayFormat.FormatString = "N0"
        GridView1.Columns("Days").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Days").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        GridView1.Columns("Party").Width = 200
        GridView1.Columns("Date").Width = 80

        ' The hidden columns stay in the data, so the Enter handler and the row styling can still
        ' read them.
        GridView1.Columns("s_flg").Visible = False
        GridView1.Columns("s_vtyp").Visible = False
        GridView1.Columns("s_vou").Visible = False

        GridView1.Appearance.GroupFooter.ForeColor = System.Drawing.Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True

        ' Group footers and the total footer both sum Amount and Balance and average Days. The
        ' group summaries are cleared first, so repeated runs do not stack duplicates.
        GridView1.GroupSummary.Clear()
        Dim groupSummary As GridGroupSummaryItem = New GridGroupSummaryItem
        groupSummary.FieldName = "Amount"
        groupSummary.SummaryType = DevExpress.Data.SummaryItemType.Sum
        groupSummary.ShowInGroupColumnFooter = GridView1.Columns("Amount")
        groupSummary.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(groupSummary)
        GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        Dim groupSummary1 As GridGroupSummaryItem = New GridGroupSummaryItem
        groupSummary1.FieldName = "Balance"
        groupSummary1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        groupSummary1.ShowInGroupColumnFooter = GridView1.Columns("Balance")
        groupSummary1.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
        GridView1.GroupSummary.Add(groupSummary1)
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        Dim groupSummary2 As GridGroupSummaryItem = New GridGroupSummaryItem
        groupSummary2.FieldName = "Days"
        groupSummary2.SummaryType = DevExpress.Data.SummaryItemType.Average
        groupSummary2.ShowInGroupColumnFooter = GridView1.Columns("Days")
        groupSummary2.DisplayFormat = "Avg {0:n0}"
        GridView1.GroupSummary.Add(groupSummary2)
        GridView1.Columns.ColumnByFieldName("Days").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Average
        GridView1.Columns.ColumnByFieldName("Days").SummaryItem.DisplayFormat = "Avg: {0:n0}"

        ' The default format auto-fits columns and keeps Twidth at 0.
        GridView1.OptionsView.ColumnAutoWidth = True
        Twidth = 0
        ' For a saved layout, every column is hidden first, then each stored RF_FLD is shown in
        ' stored order from VisibleIndex 1. RF_WIDTH is applied when non-zero and added to Twidth.
        ' RF_GRINDEX is stored one-based, with 0 meaning not grouped, so a stored 1 becomes
        ' GroupIndex 0.
        If Trim(CmbRpt.Text) <> "Z-Default Format" Then
            GridView1.OptionsView.ColumnAutoWidth = False
            GridView1.ClearGrouping()
            For i As Integer = 0 To M_Dt.Columns.Count - 1
                GridView1.Columns(M_Dt.Columns(i).ColumnName).Visible = False
            Next

            Dim Dss As New DataSet
            Dim dr As DataRow
            Dim Lftno, Rgtno As Integer
            Dim valu As Boolean
            DbService1.Url = m_URL
            Dss = DbService1.Get_Reportformat(m_Constring, "OVDPAYABLE", CmbRpt.Text)
            procind = 1
            For Each dr In Dss.Tables(0).Rows
                Try
                    GridView1.Columns(RnullS(dr("RF_FLD"))).Visible = True
                    GridView1.Columns(RnullS(dr("RF_FLD"))).VisibleIndex = procind
                    If rnull(dr("RF_WIDTH")) <> 0 Then
                        GridView1.Columns(RnullS(dr("RF_FLD"))).Width = rnull(dr("RF_WIDTH"))
                        Twidth = Twidth + rnull(dr("RF_WIDTH"))
                    End If
                    If rnull(dr("RF_GRINDEX")) <> 0 Then GridView1.Columns(RnullS(dr("RF_FLD"))).GroupIndex = rnull(dr("RF_GRINDEX")) - 1

                    procind = procind + 1
                Catch ex As Exception
                    For Each c As GridColumn In GridView1.Columns
                        If c.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then
                            If c.FieldName = Trim(RnullS(dr("RF_FLD"))) Then
                                c.Visible = True
                                c.VisibleIndex = procind
                                If rnull(dr("RF_WIDTH")) <> 0 Then
                                    c.Width = rnull(dr("RF_WIDTH"))
                                    Twidth = Twidth + rnull(dr("RF_WIDTH"))
                                End If
                                If rnull(dr("RF_GRINDEX")) <> 0 Then c.GroupIndex = rnull(dr("RF_GRINDEX")) - 1
                                procind = procind + 1
                                Exit For
                            End If
                        End If
                    Next
                End Try
            Next
        End If
        ' Groups are expanded and focus returns to the grid, so keyboard navigation works at once.
        GridView1.ExpandAllGroups()
        GridV()
    End Sub

    ''' <summary>
    ''' A click while the focused column is named "colSubTotal" flips the SubTotal value of the
    ''' focused row. An empty value is treated like False and becomes True.
    ''' </summary>
    Private Sub GridView1_Click(sender As Object, e As EventArgs) Handles GridView1.Click
        If GridView1.FocusedColumn.Name = "colSubTotal" Then
            If rnull(GridView1.GetRowCellValue(Crow, "SubTotal")) = True Then
                GridView1.SetRowCellValue(Crow, "SubTotal", False)
            Else
                GridView1.SetRowCellValue(Crow, "SubTotal", True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus errors are ignored, for example when the grid cannot take focus yet.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button is disabled while Load_Details runs, so repeated clicks cannot start another
        ' load.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' F3 opens the branch search, and errors from it are ignored.
    ''' </summary>
    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A blank branch passes, an unknown code cancels validation, and a valid one updates the
    ''' branch name label.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter on a row with a non-zero s_vou opens the form that matches the s_vtyp code. In every
    ''' branch, m_Gvouno is set to the row's voucher number before Show is called. Several codes
    ''' share one form, for example "01" and "RD", and "03" and "PD". Unlisted codes do nothing, and
    ''' errors are ignored.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then Exit Sub
                Select Case RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                    Case "OD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()
                    Case "OC"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()
                    Case "01"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    Case "M1"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()
                    Case "JX"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()
                    Case "60"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()
                    Case "JY"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()
                    Case "RD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    Case "02"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()
                    Case "M3"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()
                    Case "03"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    Case "PD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    Case "04"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()
                    Case "05"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    Case "JD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    Case "06"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()
                    Case "07"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    Case "SD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    Case "MJ"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()
                    Case "55"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps GrpString in line with the grid's grouping. A data cell removes any token for its
    ''' column; the regex also accepts an extra minus before the digits. A group row first removes
    ''' and then appends "|name-index", so each column appears at most once with that index. Bound
    ''' columns take the name from Name minus "col", and unbound ones from FieldName. For example,
    ''' colParty grouped first yields "|Party-0".
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Dim bf As String
        Try
            If e.IsForGroupRow = False Then
                bf = "|" & Replace(e.Column.Name, "col", "") & "-"
                If GrpString <> "" Then GrpString = System.Text.RegularExpressions.Regex.Replace(GrpString, System.Text.RegularExpressions.Regex.Escape(bf) & "-?\d+", "")
            End If
            If e.IsForGroupRow = True Then
                If (e.Column.UnboundType <> DevExpress.Data.UnboundColumnType.Bound) Then
                    bf = "|" & Replace(e.Column.FieldName, "col", "") & "-" & e.Column.GroupIndex
                    GrpString = Replace(GrpString, bf, "")
                    GrpString = GrpString + bf
                Else
                    bf = "|" & Replace(e.Column.Name, "col", "") & "-" & e.Column.GroupIndex
                    GrpString = Replace(GrpString, bf, "")
                    GrpString = GrpString + bf
                End If
            End If
            ' Zero values in the Amount, Balance and Days columns display as blank cells.
            If e.Column.ToString = "Amount" Or e.Column.ToString = "Balance" Or e.Column.ToString = "Days" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub
    ''' <summary>
    ''' Sets a two-line page header (firm name, then the as-of date), A4 paper and small margins,
    ''' then opens the ribbon preview. PrintInitialize may then override the margins and
    ''' orientation.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Outstanding Payment as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
    End Sub

    ''' <summary>
    ''' Crow is updated here, so the click and Enter handlers act on the row the user last focused.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Rows whose s_flg is "*" are drawn bold in black on light blue. Errors while styling are
    ''' ignored.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim bf As String
        Try
            bf = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If bf = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()
    End Sub
    ''' <summary>
    ''' The selected index picks the format: 0 xlsx, 1 xls, 2 PDF, 3 Docx, 4 HTML, 5 CSV, 6 RTF, 7
    ''' MHT, 8 TXT. The view is SchView when Schflg is set, then LedView when LedFlg is set,
    ''' otherwise GridView1. Cancelling the dialog writes nothing, and the suggested file name is
    ''' always "DAYBOOK".
    ''' </summary>
    Private Sub ExportTo()
        Dim Filename As String = ""
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(Filename)
            Else
                GridView1.ExportToXlsx(Filename)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(Filename)
            Else
                GridView1.ExportToXls(Filename)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(Filename)
            Else
                GridView1.ExportToPdf(Filename)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(Filename)
            Else
                GridView1.ExportToDocx(Filename)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(Filename)
            Else
                GridView1.ExportToHtml(Filename)
            End If


        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(Filename)
            Else
                GridView1.ExportToCsv(Filename)
            End If


        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(Filename)
            Else
                GridView1.ExportToRtf(Filename)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(Filename)
            Else
                GridView1.ExportToMht(Filename)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Filename = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(Filename)
            ElseIf LedFlg = True Then
                LedView.ExportToText(Filename)
            Else
                GridView1.ExportToText(Filename)
            End If
        End If
    End Sub
    ''' <summary>
    ''' F3 searches accounts with the AC_UNTYP='SC' condition, but only when the code box already
    ''' has text.
    ''' </summary>
    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) <> 0 Then
                m_SrchAcmas(TxtCode, "AC_UNTYP='SC'")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A blank account passes. An unknown code cancels validation. A valid one fills Acdata, which
    ''' BtnMail_Click later reads for the mail address.
    ''' </summary>
    Private Sub TxtCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCode.Validating
        Try
            If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblAcnm.Text = Acdata.Acnm + " " + Acdata.Acpl
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mails the current grid as a PDF to the account's address. It needs a confirmed prompt, an
    ''' account code and a non-blank Acdata.Admail. It exports, composes a text body, sends, deletes
    ''' the file and reports completion.
    ''' </summary>
    Private Sub BtnMail_Click(sender As Object, e As EventArgs) Handles BtnMail.Click
        If MsgBox("Do You Want to Send Mail", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Trim(TxtCode.Text) = "" Or Trim(Acdata.Admail) = "" Then
            MsgBox("No mail Id is given for this account")
            Exit Sub
        End If
        Dim attfile As String = "", fname As String = "", tempstr As String = ""
        Dim Heading As String, ds As New DataSet
        Dim dt As New DataTable
        Dim mailid As String, tostr As String = ""
        mailid = Acdata.Admail
        Dim optn As XlsxExportOptionsEx = New XlsxExportOptionsEx()
        optn.ExportType = DevExpress.Export.ExportType.WYSIWYG
        optn.ApplyFormattingToEntireColumn = DevExpress.Utils.DefaultBoolean.True
        optn.AllowGrouping = DevExpress.Utils.DefaultBoolean.False


        ' The heading with the firm line becomes the page header of the exported PDF. The shorter
        ' heading is reused in the mail body.
        Heading = m_sFirm & vbCrLf & "Pending Bills as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        GridView1.OptionsPrint.RtfPageHeader = Heading
        Heading = "Pending Bills as on " & Format(MskDtt.Value, "dd/MM/yyyy")

        attfile = ""
        ' The file name includes the trimmed account code under the mail folder of the startup
        ' path, and the export runs before sending.
        fname = Application.StartupPath & "\mail\PendingPay-" & Trim(TxtCode.Text) & ".pdf"

        GridView1.ExportToPdf(fname)
        ds.Clear()
        tempstr = "Greetings from " & m_sFirm & vbCrLf
        tempstr = tempstr & "Please find the attached " & Heading & vbCrLf
        tempstr = tempstr & vbCrLf
        tempstr = tempstr & "Thanks & Regards " & vbCrLf
        tempstr = tempstr & m_sFirm
        tostr = ""
        ' MailSendAmazon is used when an SMTP user is configured; otherwise MailSend is used. Both
        ' get the same sender name, address, subject, body and attachment.
        If Len(Trim(m_SmtpUser)) <> 0 Then
            MailSendAmazon(m_sFirm, mailid, tostr, "Payables ", tempstr, fname, attfile)
        Else
            MailSend(m_sFirm, mailid, tostr, "Payables ", tempstr, fname, attfile)
        End If
        ' Errors from deleting the temporary files are ignored, so a failed delete does not stop
        ' the closing message.
        Try
            Kill(fname)
        Catch ex As Exception
        End Try
        Try
            Kill(attfile)
        Catch ex As Exception
        End Try
        MsgBox("over")
    End Sub


End Class
End Namespace
