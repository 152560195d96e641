' Builds a purchase register for a chosen period and branch as a pivot table and shows it in a
' DevExpress grid with footer sums, print preview and file export. Form load fills the date
' pickers and branch box. The Generate button then runs Load_Details, which needs those inputs
' already filled. Load_Details first turns a header query into one numeric column per ledger
' account. It then reads detail lines and folds them into one row per bill, date or month,
' matching each line to a column by ledger code. The grid handlers share the focused row in Crow,
' while Schflg and LedFlg decide which view Escape and export act on.
Namespace allaNia
Public Class AcPurRegNew
    ''' <summary>
    ''' Number of columns in RptDt as Load_Details builds it: two leading text columns (five in bill
    ''' mode), one per ledger, plus Net and s_flg. The column formatting loop derives its upper
    ''' bound from this count.
    ''' </summary>
    Dim Totcols As Integer
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    ''' <summary>
    ''' Serial number of report rows emitted so far. One row is added per group, so Slno - 1 is
    ''' always the index of the row just added. Load_Details later reuses it as a caption index.
    ''' </summary>
    Dim Slno As Integer
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' While either flag is True, Escape does not offer to close the form, and ExportTo exports
    ''' SchView or LedView instead of GridView1.
    ''' </summary>
    Dim Schflg As Boolean, LedFlg As Boolean
    Dim Schcode As String, LedCode As String
    Dim Opt As String
    ''' <summary>
    ''' Resets the from date to today; the Load handler then overwrites it with the accounting start
    ''' date.
    ''' </summary>
    Public Sub Clearall()
        MskDtf.Value = Date.Today
    End Sub
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' While Schflg is set, the first Escape only clears it. A second Escape reaches the
            ' exit prompt unless LedFlg is still set. The prompt defaults to No.
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then Me.Close() : Exit Sub
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Return Then
            ' Return behaves like Tab across input fields. It is left alone on buttons and grids
            ' so it can click them or reach GridView1_KeyDown.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            GridView1.ShowFindPanel()
        End If
    End Sub
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles Me.Load
        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        ' The panel is inset from the maximised form size, and the grid is inset from the panel.
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 100
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch : LblBc.Text = ""
        DbService1.Url = m_URL
        txtBc.Text = m_DefaultBranch : LblBc.Text = ""
        ' The from date defaults to the accounting start date and the to date to today.
        MskDtf.Text = m_Sysc.AcStartDate
        MskDtt.Text = Date.Today
        ' Branch controls are shown only under branch accounting. A non-blank m_BranchCode locks
        ' the box to that branch and removes it from the tab order, and a non-blank m_UserBranch
        ' disables the box.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True : txtBc.Visible = True : lblbr.Visible = True
            If Not (Len(Trim(m_BranchCode)) = 0) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Not (Len(Trim(m_UserBranch)) = 0) Then txtBc.Enabled = False
        End If
        ' Looks up whichever branch ended up in txtBc, default or forced, so its name is shown
        ' before the first report is run.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Handle of the focused grid row, updated by FocusedRowChanged and read by GridView1_KeyDown.
    ''' </summary>
    Dim Crow As Integer
    Dim M_Dt As New DataTable
    Dim Tpay As Double, Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf As Date, Dtt As Date
    Dim Opb As Double, Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Clb As Double
    Dim Zflg As Double
    ''' <summary>
    ''' Rebuilds RptDt in two passes. The header pass defines the ledger columns, and the detail
    ''' pass fills one row per group using a control break, emitting a group when the next line's
    ''' key differs. A label row follows, and the table is bound to GridView1 with formats and
    ''' captions.
    ''' </summary>
    Private Sub Load_Details()
        Dim Allacc() As String, Nmcde() As String
        Dim BillNo As String, Rterep As String
        Dim index As Integer
        Dim Vounym As String
        Dim Col() As String, Clcde() As String, Opcde() As String, Bocde() As String
        Dim flag As Boolean
        Dim Lcode As String
        Dim Tnetamt As Double
        Dim Ds1 As DataSet
        Dim Vstr As String, Oldgr As String
        Dim Ds2 As DataSet
        Dim Amt() As Double, Damt() As Double
        Dim Totamt() As Double
        Dim Rdr As DataRow, Rdr1 As DataRow
        Dim I As Integer, J As Integer, K As Integer, L As Integer, M As Integer
        Dim Cno As Object
        Dim HeadDt As New DataTable
        Dim RptDt As New DataTable
        Dim Vno As Double = 0, Vtyp As String = "", Grcode As String = ""
        Totcols = 0
        Dim Totacc As Integer = 0, Vndt As String = "", SupNm As String = "", RegNo As String = ""
        Slno = 0
        RptDt = New DataTable
        RptDt.Clear()
        HeadDt = New DataTable
        HeadDt.Clear()
        ' First query: each returned row is one ledger account for the period and branch, and each
        ' becomes a Double column. If it returns nothing, only a message is shown and the grid
        ' keeps its previous contents.
        Csrdatafn.GetGstpurhead(Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), Trim(txtBc.Text), HeadDt)
        If HeadDt.Rows.Count < 1 Then
            MsgBox("No records found", MsgBoxStyle.OkOnly)
        Else
            ' Arrays are sized to the header row count but filled from index 1 to Totacc, so index
            ' 0 is unused and Rows.Count + 1 slots cover every account.
            ReDim Damt(HeadDt.Rows.Count)
            ReDim Nmcde(HeadDt.Rows.Count)
            ReDim Allacc(HeadDt.Rows.Count)
            ReDim Col(HeadDt.Rows.Count)
            ReDim Clcde(HeadDt.Rows.Count)
            ReDim Opcde(HeadDt.Rows.Count)
            ReDim Bocde(HeadDt.Rows.Count)
            RptDt.Columns.Add(New DataColumn("SlNo", GetType(String)))
            RptDt.Columns.Add(New DataColumn("Date", GetType(String)))
            Totcols = 2
            ' Bill mode adds bill number, supplier and registration number columns, so ledger
            ' columns start at index 5 instead of 2.
            If OptBill.Checked Then
                RptDt.Columns.Add(New DataColumn("BillNo", GetType(String)))
                RptDt.Columns.Add(New DataColumn("Supplier", GetType(String)))
                RptDt.Columns.Add(New DataColumn("RegNo", GetType(String)))
                Totcols = 5
            End If
            For Each Rdr In HeadDt.Rows
                ' The column name is the trimmed, upper-cased code. Allacc keeps the untrimmed
                ' upper-cased code, which is what detail lines are compared against, and Nmcde
                ' keeps the account name used later as the column caption.
                Lcode = Trim(UCase(RnullS(Rdr("LE_COD"))))
                RptDt.Columns.Add(New DataColumn(Lcode, GetType(Double)))
                Totcols = Totcols + 1
                Totacc = Totacc + 1
                Col(Totacc) = Lcode
                Allacc(Totacc) = UCase(RnullS(Rdr("LE_COD")))
                Nmcde(Totacc) = RnullS(Rdr("AC_NM"))
            Next
            ReDim Amt(Totacc)
            ReDim Totamt(Totacc)
            For I = 1 To Totacc
                Amt(Totacc) = 0
                Totamt(Totacc) = 0
            Next
            Ds1 = New DataSet
            ' Net holds each row's sum of ledger amounts; s_flg is a hidden column that
            ' RowCellStyle reads for highlighting.
            RptDt.Columns.Add(New DataColumn("Net", GetType(Double)))
            RptDt.Columns.Add(New DataColumn("s_flg", GetType(String)))
            Totcols = Totcols + 2
            ' Oldgr starts as "0" and flag as False, so the first detail line never triggers an
            ' emit.
            Oldgr = 0
            BillNo = ""
            Rterep = ""
            flag = False
            HeadDt = New DataTable
            HeadDt.Clear()
            GridView1.Columns.Clear()
            SchView.Columns.Clear()
            GridControl1.DataSource = Nothing
            Ds2 = New DataSet
            Vstr = ""
            ' Second query, the detail lines. The group key is voucher type plus voucher number in
            ' bill mode, the raw date in date mode, and otherwise the month as "MMM-yyyy", so
            ' every line of a month merges. A key change closes a group, so a key that reappears
            ' after a different one starts a new row.
            Csrdatafn.GetRptGstpurgrid(CDate(Trim(MskDtf.Text)), CDate(Trim(MskDtt.Text)), Trim(txtBc.Text), HeadDt)
            For Each Rdr1 In HeadDt.Rows
                If OptBill.Checked Then
                    Grcode = RnullS(Rdr1("LE_VTYP")) + RnullS(Rdr1("LE_VN"))
                ElseIf OptDate.Checked Then
                    Grcode = RnullS(Rdr1("LE_DT"))
                Else
                    Grcode = Format(Rdr1("LE_DT"), "MMM-yyyy")
                End If
                ' Control break: the previous group is written before the current line is used.
                ' Vndt, BillNo, Vno and Vtyp still hold the previous line's values at this point,
                ' so the new row describes the group just finished.
                If Oldgr <> Grcode And flag Then
                    Slno = Slno + 1
                    If OptBill.Checked Then
                        DbService1.Url = m_URL
                        SupNm = ""
                        RegNo = ""
                        ' Supplier name and registration number are fetched per bill using the
                        ' last voucher number and type of the group. With no result row, both stay
                        ' blank.
                        Ds1 = DbService1.fvGetRptACPURREGCR(m_Constring, Vno, Vtyp)
                        If Ds1.Tables(0).Rows.Count > 0 Then
                            SupNm = Trim(RnullS(Ds1.Tables(0).Rows(0)("ac_nm")))
                            RegNo = Trim(RnullS(Ds1.Tables(0).Rows(0)("ad_stno")))
                        End If
                        RptDt.Rows.Add(Slno, Vndt, BillNo, SupNm, RegNo)
                    ElseIf OptDate.Checked Then
                        RptDt.Rows.Add(Slno, Vndt)
                    Else
                        RptDt.Rows.Add(Slno, Oldgr)
                    End If
                    Vounym = ""
                    Tnetamt = 0
                    ' Moves each accumulated ledger amount into its column, adds it to Net and the
                    ' running total, and zeroes it for the next group. Example: lines of 100 on
                    ' ledger 1 and 18 on ledger 2 give cells 100 and 18 and a Net of 118.
                    For J = 1 To Totacc
                        RptDt.Rows(Slno - 1)(Col(J)) = Amt(J)
                        Tnetamt = Tnetamt + Amt(J)
                        Totamt(J) = Totamt(J) + Amt(J)
                        Amt(J) = 0
                    Next
                    RptDt.Rows(Slno - 1)("Net") = Tnetamt
                    RptDt.AcceptChanges()
                    BillNo = ""
                    Rterep = ""
                End If
                ' The key and line details are recorded only after the emit check; recording them
                ' earlier would label the finished group with the new line's data.
                If OptBill.Checked Then
                    Oldgr = RnullS(Rdr1("LE_VTYP")) + RnullS(Rdr1("LE_VN"))
                ElseIf OptDate.Checked Then
                    Oldgr = RnullS(Rdr1("LE_DT"))
                Else
                    Oldgr = Format(Rdr1("LE_DT"), "MMM-yyyy")
                End If
                flag = True
                Vndt = Format(Rdr1("le_dt"), "dd/MM/yyyy")
                BillNo = Trim(RnullS(Rdr1("le_rn")))
                Vno = rnull(Rdr1("le_vn"))
                Vtyp = RnullS(Rdr1("le_vtyp"))
                RegNo = ""
                SupNm = ""
                ' Adds the line amount to the slot whose code matches. A line whose ledger code is
                ' not among the header accounts adds to no column.
                For K = 1 To Totacc
                    If Allacc(K) = UCase(RnullS(Rdr1("le_cod"))) Then Amt(K) = Amt(K) + rnull(Rdr1("le_amt"))
                Next
            Next
            ' With no detail lines, the method exits before binding, so the grid is left with its
            ' columns cleared and no data source.
            If HeadDt.Rows.Count < 1 Then
                MsgBox("No records found", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The last group is never closed by a key change, so it is emitted here with the same
            ' steps as inside the loop.
            Slno = Slno + 1
            If OptBill.Checked Then
                DbService1.Url = m_URL
                SupNm = ""
                RegNo = ""
                Ds1 = DbService1.fvGetRptACPURREGCR(m_Constring, Vno, Vtyp)
                If Ds1.Tables(0).Rows.Count > 0 Then
                    SupNm = Trim(RnullS(Ds1.Tables(0).Rows(0)("ac_nm")))
                    RegNo = Trim(RnullS(Ds1.Tables(0).Rows(0)("ad_stno")))
                End If
                RptDt.Rows.Add(Slno, Vndt, BillNo, SupNm, RegNo)
            ElseIf OptDate.Checked Then
                RptDt.Rows.Add(Slno, Vndt)
            Else
                RptDt.Rows.Add(Slno, Oldgr)
            End If
            Vounym = ""
            Tnetamt = 0
            For L = 1 To Totacc
                RptDt.Rows(Slno - 1)(Col(L)) = Amt(L)
                Tnetamt = Tnetamt + Amt(L)
                Totamt(L) = Totamt(L) + Amt(L)
                Amt(L) = 0
            Next
            RptDt.Rows(Slno - 1)("Net") = Tnetamt
            RptDt.AcceptChanges()
            ' Label row whose amount cells stay empty; the footer sums supply the totals. Slno is
            ' bumped so it still equals the row count.
            RptDt.Rows.Add("", "Total")
            Slno = Slno + 1
            Tnetamt = 0
            For M = 1 To Totacc
                Tnetamt = Tnetamt + Totamt(M)
                Totamt(M) = 0
            Next
            index = 0
            GridView1.Columns.Clear()
            ' Columns are generated from RptDt, so grid column indexes follow RptDt column order.
            GridControl1.MainView = GridView1
            GridControl1.DataSource = RptDt
            GridView1.ShowFindPanel()
            GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            GridView1.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Net").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
            GridView1.Columns("Net").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Net").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("s_flg").Visible = False
            GridView1.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = " {0:n" + m_IDecpos.ToString + "}"
            Slno = 0
            RegNo = "Total:"
            ' Walks only the ledger columns. Example: bill mode with 3 ledgers gives Totcols 10
            ' and Cno 5 to 7, leaving out Net at 8 and s_flg at 9. Slno restarts to walk Nmcde
            ' from 1 for captions. RegNo becomes the "Total:" label for the first ledger footer
            ' only.
            For Cno = IIf(OptBill.Checked, 5, 2) To Totcols - 3
                Slno = Slno + 1
                GridView1.Columns(Cno).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns(Cno).DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
                GridView1.Columns(Cno).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns(Cno).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns(Cno).Caption = Nmcde(Slno)
                GridView1.Columns(Cno).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns(Cno).SummaryItem.DisplayFormat = RegNo + " {0:n" + m_IDecpos.ToString + "}"
                RegNo = ""
            Next
            GridView1.Columns("Date").Width = 80
            GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
            GridView1.OptionsPrint.PrintHeader = True
            GridView1.OptionsPrint.AutoWidth = True
            GridView1.Appearance.FooterPanel.Font = New Font(GridView1.Appearance.GroupFooter.Font, FontStyle.Bold)
            GridV()
        End If
    End Sub
    ''' <summary>
    ''' Moves focus to the grid, ignoring any failure to do so.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The button stays disabled while the report builds so repeat clicks cannot start a second
    ''' build; Finally re-enables it even if the build throws.
    ''' </summary>
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False
        Try
            Load_Details()
        Finally
            BtnOk.Enabled = True
        End Try
    End Sub
    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close() : Me.Dispose()
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 opens the branch search for this box.
            If e.KeyCode = Keys.F3 Then ModuleSrch.m_SrchBranch(txtBc, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A non-blank branch must exist, otherwise the cancel keeps focus in the box, as does any
    ''' lookup error. Blank text skips the lookup and leaves LblBc unchanged.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Not Len(Trim(txtBc.Text)) = 0 Then
                BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
                If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
                LblBc.Text = Brdata.Brnm
            End If
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub
    Dim Ccol As Integer
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try
    End Sub
    Dim Srow As Integer, Scol As Integer
    Dim Lrow As Integer, Lcol As Integer
    Dim Ldt As New DataTable
    ''' <summary>
    ''' Enter drills into the focused row's voucher. If s_vou is non-zero, its number goes into the
    ''' shared m_Gvouno for the opened form, and the form is chosen by s_vtyp. Several types share a
    ''' form, such as 01 and RD, 03 and PD, or 05 and JD. Unlisted types do nothing, and errors are
    ''' ignored.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Dim Vtyp As String
        Try
            If e.KeyCode = Keys.Enter Then
                If Not rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then
                    Vtyp = RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                    If Vtyp = "OD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()
                    ElseIf Vtyp = "OC" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()
                    ElseIf Vtyp = "01" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    ElseIf Vtyp = "M1" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()
                    ElseIf Vtyp = "JX" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()
                    ElseIf Vtyp = "60" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()
                    ElseIf Vtyp = "JY" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()
                    ElseIf Vtyp = "RD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    ElseIf Vtyp = "02" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()
                    ElseIf Vtyp = "M3" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()
                    ElseIf Vtyp = "03" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    ElseIf Vtyp = "PD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    ElseIf Vtyp = "04" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()
                    ElseIf Vtyp = "05" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    ElseIf Vtyp = "JD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    ElseIf Vtyp = "06" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()
                    ElseIf Vtyp = "07" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    ElseIf Vtyp = "SD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    ElseIf Vtyp = "MJ" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BrJVXgrid.Show()
                    ElseIf Vtyp = "50" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()
                    ElseIf Vtyp = "55" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close() : Me.Dispose()
    End Sub
    ''' <summary>
    ''' Shows zero amounts as blank. Bill mode checks past visible index 4, the five text columns,
    ''' and other modes past index 1, so empty ledger cells read as nothing instead of 0.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If OptBill.Checked Then
                If e.Column.VisibleIndex > 4 Then If rnull(e.Value) = 0 Then e.DisplayText = ""
            Else
                If e.Column.VisibleIndex > 1 Then If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' The print header carries the firm name and period, and the preview uses A4 with narrow
        ' margins.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm + vbNewLine + "Purchase  Register from " + Format(MskDtf.Value, "dd/MM/yyyy") + " To " + Format(MskDtt.Value, "dd/MM/yyyy")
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
    ''' Keeps Crow in step with the focused row for GridView1_KeyDown.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Rows whose s_flg is "*" are drawn bold, black on light blue.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            Dim sflg As String = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If sflg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Export starts as soon as a format is picked; choosing the already selected entry does
        ' not raise this event.
        ExportTo()
    End Sub
    ''' <summary>
    ''' Selected index 0 to 8 picks xlsx, xls, PDF, docx, HTML, CSV, RTF, MHT or text, and any other
    ''' index does nothing. The suggested file name is DAYBOOK, and cancelling the dialog writes
    ''' nothing. The exported view follows Schflg, then LedFlg, then falls back to GridView1.
    ''' </summary>
    Private Sub ExportTo()
        Dim fileName As String = ""
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(fileName)
            Else
                GridView1.ExportToXlsx(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(fileName)
            Else
                GridView1.ExportToXls(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(fileName)
            Else
                GridView1.ExportToPdf(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(fileName)
            Else
                GridView1.ExportToDocx(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(fileName)
            Else
                GridView1.ExportToHtml(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(fileName)
            Else
                GridView1.ExportToCsv(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(fileName)
            Else
                GridView1.ExportToRtf(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(fileName)
            Else
                GridView1.ExportToMht(fileName)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub Else fileName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(fileName)
            ElseIf LedFlg = True Then
                LedView.ExportToText(fileName)
            Else
                GridView1.ExportToText(fileName)
            End If
        Else
            Exit Sub
        End If
    End Sub
End Class
End Namespace
