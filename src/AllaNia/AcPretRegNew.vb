' Builds a purchase return register grid for one branch and date range. Load_Details reads a list
' of ledger codes and makes one amount column per code. It then walks the register rows and sums
' amounts per ledger into one grid row per bill, per date or per month, depending on the option
' buttons. Form-level fields carry state between handlers: Crow tracks the focused row for the
' Enter key drill-down into voucher forms, and Schflg and LedFlg decide which view Escape and the
' export commands act on. The branch box is checked against the branch master, and the finished
' grid can be print-previewed or exported in nine formats.
Imports System.Data.DataSet
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Card.ViewInfo


Namespace allaNia
Public Class AcPretRegNew
    ''' <summary>
    ''' Number of columns in ProdDt as Load_Details builds it: the fixed leading columns, one column
    ''' per ledger code, plus Net and s_flg. The formatting loop takes Totcols - 3 as the index of
    ''' the last ledger column.
    ''' </summary>
    Dim Totcols As Integer
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim Slno As Integer
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' When Schflg or LedFlg is True, Escape skips the exit prompt, and ExportTo exports SchView or
    ''' LedView instead of GridView1.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row. GridView1_FocusedRowChanged keeps it current, and the
    ''' Enter key drill-down in GridView1_KeyDown reads it.
    ''' </summary>
    Dim Crow As Integer
    Dim M_Dt As New DataTable
    Dim Tpay As Double
    Dim Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf As Date
    Dim Dtt As Date
    Dim Opb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Clb As Double
    Dim Zflg As Double
    ''' <summary>
    ''' Visible index of the focused grid column, kept current by GridView1_FocusedColumnChanged.
    ''' </summary>
    Dim Ccol As Integer
    Dim Srow As Integer
    Dim Scol As Integer
    Dim Lrow As Integer
    Dim Lcol As Integer
    Dim Ldt As New DataTable
    Public Sub Clearall()
        ' Resets only the From date. The Load handler then overwrites MskDtf with the accounting
        ' start date.
        MskDtf.Value = Date.Today
    End Sub
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' With no schedule or ledger view active, Escape asks before closing, and No is the
            ' default button. Otherwise Escape only clears Schflg and the form stays open.
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves to the next filter control like Tab. It is left alone on buttons and
            ' grids so that they handle the key themselves.
            If (TypeOf Me.ActiveControl Is Button) Or (TypeOf Me.ActiveControl Is DataGridView) Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 opens the grid's find panel from anywhere on the form.
            GridView1.ShowFindPanel()
        End If
    End Sub
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sizes the form to the primary screen's working area and fits the panel and grid inside
        ' it with fixed margins.
        Dim CurrentScreen As System.Windows.Forms.Screen = System.Windows.Forms.Screen.PrimaryScreen
        Me.Size = CurrentScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 100
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' The web service URL has to be set before GetBrmas below uses DbService1.
        DbService1.Url = m_URL
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        MskDtf.Text = m_Sysc.AcStartDate
        MskDtt.Text = Date.Today()
        ' Branch controls are shown only when branch accounting is on. A non-blank m_BranchCode
        ' fixes the box to that code, and a non-blank m_UserBranch disables the box.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        End If

        ' Looks up the name for the branch code now in the box, so the label matches the default
        ' or fixed branch.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub
    ''' <summary>
    ''' Rebuilds ProdDt from scratch on each call. Its columns are SlNo and Date, then BillNo,
    ''' Supplier and RegNo in bill mode, then one Double column per ledger code from GetGstprethead,
    ''' then Net and the hidden s_flg. Rows from GetRptGstpretgrid are grouped by a key that depends
    ''' on the option buttons, and amounts are summed per ledger within each group. Each group
    ''' becomes one row when the key changes or the rows run out. A Total label row ends the table.
    ''' </summary>
    Private Sub Load_Details()
        Dim K, I As Integer
        Dim Item() As String
        Dim Sno() As String
        Dim Lno() As String
        Dim Dt As New DataTable
        Dim CurrentVou As String
        Dim PreVou As String
        Dim PrevtYp As String
        Dim Bil_date As String
        Dim Bil_no As String
        Dim Newrowflg As Boolean
        Dim Bil_po As Double
        Dim Supplier As String
        Dim Gstno As String
        Dim RakNet() As Double
        Dim Netdes As String
        Dim NetAmt As Double

        Bil_po = 0
        PrevtYp = ""
        CurrentVou = ""
        Totcols = 0
        Bil_date = ""
        Supplier = ""
        Gstno = ""
        Slno = 0
        ProdDt = New DataTable
        ProdDt.Clear()
        Dt = New DataTable
        Dt.Clear()
        ' The header query returns the ledger codes that become amount columns. It receives the
        ' dates formatted as yyyy/MM/dd, while the grid query below receives the date boxes' text.
        Csrdatafn.GetGstprethead(Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), Trim(txtBc.Text), Dt)
        If Dt.Rows.Count < 1 Then
            MsgBox("No records found")
            Exit Sub
        End If
        ' The arrays are sized one larger than the header row count because they are filled from
        ' index 1.
        ReDim Item(Dt.Rows.Count)
        ReDim Sno(Dt.Rows.Count)
        ReDim Lno(Dt.Rows.Count)
        ProdDt.Columns.Add(New DataColumn("SlNo", GetType(String)))
        ProdDt.Columns.Add(New DataColumn("Date", GetType(String)))
        Totcols = 2
        If OptBill.Checked Then
            ProdDt.Columns.Add(New DataColumn("BillNo", GetType(String)))
            ProdDt.Columns.Add(New DataColumn("Supplier", GetType(String)))
            ProdDt.Columns.Add(New DataColumn("RegNo", GetType(String)))
            Totcols = 5
        End If
        Dim Drow As DataRow
        For Each Drow In Dt.Rows
            ' The column name is the trimmed, upper-cased code. DataTable rejects a second column
            ' whose name differs only in case, so each code must appear only once in the header
            ' result. Sno keeps the upper-cased code for matching le_cod, and Lno keeps the
            ' account name used later as the column caption.
            Netdes = Trim(UCase(RnullS(Drow("LE_COD"))))
            ProdDt.Columns.Add(New DataColumn(Netdes, GetType(Double)))
            Totcols += 1
            K = K + 1
            Item(K) = Netdes
            Sno(K) = UCase(RnullS(Drow("LE_COD")))
            Lno(K) = RnullS(Drow("AC_NM"))
        Next
        Dim Ritems() As Double
        ReDim Ritems(K)
        ReDim RakNet(K)
        For I = 1 To K
            Ritems(K) = 0.0
            RakNet(K) = 0.0
        Next
        ' Net comes after all ledger columns. The later writes to "NET" still reach this column
        ' because DataTable name lookup falls back to a case-insensitive match.
        ProdDt.Columns.Add(New DataColumn("Net", GetType(Double)))
        ProdDt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        Totcols += 2

        PreVou = 0
        Bil_date = ""
        Bil_no = ""
        Newrowflg = False
        Dt = New DataTable
        Dt.Clear()
        ' Clears the previous run's columns and data source so that its ledger columns are not
        ' carried into this run's grid.
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing

        Dim Ds As New DataSet
        Csrdatafn.GetRptGstpretgrid(Trim(MskDtf.Text), Trim(MskDtt.Text), Trim(txtBc.Text), Dt)

        ' A group is emitted whenever the key differs from the previous row's key. Rows of one
        ' bill, date or month must therefore arrive next to each other, or they become separate
        ' register rows.
        For Each DRr As DataRow In Dt.Rows
            If OptBill.Checked = True Then
                ' Group key: voucher type joined to voucher number in bill mode, the raw date in
                ' date mode, and otherwise the date formatted as MMM-yyyy so that every day of a
                ' month shares one key.
                CurrentVou = RnullS(DRr("LE_VTYP")) & RnullS(DRr("LE_VN"))
            ElseIf OptDate.Checked = True Then
                CurrentVou = RnullS(DRr("LE_DT"))
            Else
                CurrentVou = Format(DRr("LE_DT"), "MMM-yyyy")
            End If
            ' Emits the finished previous group before this row's values overwrite Bil_date,
            ' Bil_no, Bil_po and PrevtYp. Newrowflg stops an empty row from being emitted before
            ' the first record.
            If PreVou <> CurrentVou And Newrowflg = True Then
                Slno += 1
                If OptBill.Checked = True Then
                    DbService1.Url = m_URL
                    Supplier = ""
                    Gstno = ""
                    ' Fetches the supplier name and registration number for the previous bill by
                    ' its voucher number and type. When no row comes back, both stay empty.
                    Ds = DbService1.fvGetRptACPRETREGDR(m_Constring, Bil_po, PrevtYp)
                    If Ds.Tables(0).Rows.Count > 0 Then
                        Supplier = Trim(RnullS(Ds.Tables(0).Rows(0).Item("ac_nm")))
                        Gstno = Trim(RnullS(Ds.Tables(0).Rows(0).Item("ad_stno")))
                    End If
                    ProdDt.Rows.Add(Slno, Bil_date, Bil_no, Supplier, Gstno)
                ElseIf OptDate.Checked = True Then
                    ProdDt.Rows.Add(Slno, Bil_date)
                Else
                    ProdDt.Rows.Add(Slno, PreVou)
                End If
                NetAmt = 0
                ' Slno equals the number of rows added so far, so Slno - 1 is the row just added.
                ' Each ledger sum is written into its column, added to the row's Net and to
                ' RakNet's running column total, then reset for the next group. Example: ledger
                ' sums of 100 and 50 give a Net of 150.
                For I = 1 To K
                    ProdDt.Rows(Slno - 1)(Item(I)) = Ritems(I)
                    NetAmt = NetAmt + Ritems(I)
                    RakNet(I) = RakNet(I) + Ritems(I)
                    Ritems(I) = 0.0
                Next
                ProdDt.Rows(Slno - 1)("NET") = NetAmt
                ProdDt.AcceptChanges()

                Bil_date = ""
                Bil_no = ""

            End If
            If OptBill.Checked = True Then
                PreVou = RnullS(DRr("LE_VTYP")) & RnullS(DRr("LE_VN"))
            ElseIf OptDate.Checked = True Then
                PreVou = RnullS(DRr("LE_DT"))
            Else
                PreVou = Format(DRr("LE_DT"), "MMM-yyyy")
            End If
            Newrowflg = True

            ' These values describe the current group. They are written out only when the next key
            ' change, or the final flush, emits the group.
            Bil_date = Format(DRr("le_dt"), "dd/MM/yyyy")
            Bil_no = Trim(RnullS((DRr("le_rn"))))
            Bil_po = rnull(DRr("le_vn"))
            PrevtYp = RnullS(DRr("le_vtyp"))
            Gstno = ""
            Supplier = ""
            Dim I4 As Integer
            ' Adds this row's amount to the ledger whose code matches le_cod. An le_cod with no
            ' matching header column adds to no total.
            For I4 = 1 To K
                If Sno(I4) = UCase(RnullS(DRr("le_cod"))) Then
                    Ritems(I4) = Ritems(I4) + rnull(DRr("le_amt"))
                End If
            Next
        Next
        ' If the loop never started a group, the grid query returned no rows.
        If Newrowflg = False Then
            MsgBox("No records found")
            Exit Sub
        End If
        ' The loop emits a group only when the next group starts, so the last group is written
        ' here with the same steps.
        Slno += 1
        If OptBill.Checked = True Then
            DbService1.Url = m_URL
            Supplier = ""
            Gstno = ""
            Ds = DbService1.fvGetRptACPRETREGDR(m_Constring, Bil_po, PrevtYp)
            If Ds.Tables(0).Rows.Count > 0 Then
                Supplier = Trim(RnullS(Ds.Tables(0).Rows(0).Item("ac_nm")))
                Gstno = Trim(RnullS(Ds.Tables(0).Rows(0).Item("ad_stno")))
            End If
            ProdDt.Rows.Add(Slno, Bil_date, Bil_no, Supplier, Gstno)
        ElseIf OptDate.Checked = True Then
            ProdDt.Rows.Add(Slno, Bil_date)
        Else
            ProdDt.Rows.Add(Slno, PreVou)
        End If
        NetAmt = 0
        For I = 1 To K
            ProdDt.Rows(Slno - 1)(Item(I)) = Ritems(I)
            NetAmt = NetAmt + Ritems(I)
            RakNet(I) = RakNet(I) + Ritems(I)
            Ritems(I) = 0.0
        Next
        ProdDt.Rows(Slno - 1)("NET") = NetAmt
        ProdDt.AcceptChanges()
        ' Label row placed after the data, with "Total" in the Date column. Its amount cells are
        ' left empty, and the column totals come from the footer summaries set below.
        ProdDt.Rows.Add("", "Total")
        Slno = Slno + 1
        NetAmt = 0

        For I = 1 To K
            NetAmt = NetAmt + RakNet(I)
            RakNet(I) = 0.0
        Next
        GridView1.Columns.Clear()
        ' Rebinding to the new ProdDt after clearing the columns lets the grid create columns that
        ' match this run's ledger set.
        GridControl1.MainView = Me.GridView1
        GridControl1.DataSource = ProdDt
        GridView1.ShowFindPanel()
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' The format string is "N" plus the decimal count. For example, m_IDecpos 2 gives N2, and
        ' Trim removes the leading space that Str puts before positive numbers.
        GridView1.Columns("Net").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Net").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Net").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("s_flg").Visible = False
        GridView1.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = " {0:n" & m_IDecpos.ToString & "}"
        Slno = 0
        Gstno = "Total:"
        ' Formats only the ledger columns. They start at index 5 in bill mode or 2 otherwise, and
        ' the last is Totcols - 3, just before Net and s_flg. Example: bill mode with 3 ledgers
        ' gives Totcols 10, so Col runs 5 to 7. Slno is reused as a 1-based index into Lno for
        ' each caption, and Gstno holds "Total:" only for the first ledger, so only that footer
        ' carries the label.
        For Col As Object = IIf(OptBill.Checked, 5, 2) To Totcols - 3
            Slno += 1
            GridView1.Columns(Col).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(Col).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns(Col).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Col).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Col).Caption = Lno(Slno)
            GridView1.Columns(Col).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns(Col).SummaryItem.DisplayFormat = Gstno & " {0:n" & m_IDecpos.ToString & "}"
            Gstno = ""
        Next
        GridView1.Columns("Date").Width = 80
        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        Me.GridView1.OptionsPrint.PrintHeader = True
        Me.GridView1.OptionsPrint.AutoWidth = True
        GridView1.Appearance.FooterPanel.Font = New Font(GridView1.Appearance.GroupFooter.Font, FontStyle.Bold)
        GridV()
    End Sub

    Private Sub GridV()
        Try
            ' Moves focus to the grid. Any failure here is ignored.
            GridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the report builds. Finally enables it again even when
        ' Load_Details throws.
        BtnOk.Enabled = False
        Try
            Load_Details()
        Finally
            BtnOk.Enabled = True
        End Try
    End Sub
    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search for this box. Errors from the search are ignored.
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            ' An unknown branch code cancels validation and keeps focus in the box. An empty code
            ' passes unchecked. An exception from the lookup also keeps focus in the box.
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' Errors are swallowed, so a missing focused column leaves Ccol unchanged.
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter drills into the voucher behind the focused row, but only when s_vou is
                ' non-zero. The voucher number goes into the shared m_Gvouno before Show, so it is
                ' already set when the form opens. The s_vtyp code chooses the form, several codes
                ' share one form, and an unlisted code does nothing.
                If Not rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then
                    Select Case RnullS(Me.GridView1.GetRowCellValue(Crow, "s_vtyp"))
                        Case "OD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            DRNote.Show()
                            Exit Sub
                        Case "OC"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            CRNote.Show()
                            Exit Sub
                        Case "01"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            ReceiptVoucher.Show()
                            Exit Sub
                        Case "M1"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            BRRctvouXgrid.Show()
                            Exit Sub
                        Case "JX"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            BRJVMCRXgrid.Show()
                            Exit Sub
                        Case "60"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Contravou.Show()
                            Exit Sub
                        Case "JY"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            BRJVMDRXgrid.Show()
                            Exit Sub
                        Case "RD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            ReceiptVoucher.Show()
                            Exit Sub
                        Case "02"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Salesvoucher.Show()
                            Exit Sub
                        Case "M3"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            BRPayvouXgrid.Show()
                            Exit Sub
                        Case "03"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Paymentvoucher.Show()
                            Exit Sub
                        Case "PD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Paymentvoucher.Show()
                            Exit Sub
                        Case "04"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Purchasevoucher.Show()
                            Exit Sub
                        Case "05"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Journalvoucher.Show()
                            Exit Sub
                        Case "JD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            Journalvoucher.Show()
                            Exit Sub
                        Case "06"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            PurchaseReturnvoucher.Show()
                            Exit Sub
                        Case "07"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            SalesReturnvoucher.Show()
                            Exit Sub
                        Case "SD"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            SalesReturnvoucher.Show()
                            Exit Sub
                        Case "MJ"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            BrJVXgrid.Show()
                            Exit Sub
                        Case "50"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            BRRctvouAdvXgrid.Show()
                            Exit Sub
                        Case "55"
                            m_Gvouno = rnull(Me.GridView1.GetRowCellValue(Crow, "s_vou"))
                            BRPayvouAdvXgrid.Show()
                            Exit Sub
                        Case Else
                            Exit Select
                    End Select
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Zero amounts are shown blank: in bill mode for visible columns after index 4,
            ' otherwise after index 1, so the leading text columns keep their text. Any value that
            ' rnull turns into 0 is blanked as well.
            If OptBill.Checked = True Then
                If e.Column.VisibleIndex > 4 Then
                    If rnull(e.Value) = 0 Then
                        e.DisplayText = ""
                    End If
                End If
            Else
                If e.Column.VisibleIndex > 1 Then
                    If rnull(e.Value) = 0 Then
                        e.DisplayText = ""
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The printed page header is the firm name above the report title and the chosen date
        ' range.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Purchase Return Register from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        ' A4 paper with small margins and no top margin, set on the printing system before the
        ' ribbon preview opens.
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub Gridview1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            Dim str As String

            ' Rows whose hidden s_flg column holds "*" are drawn in bold on light blue.
            str = RnullS(Me.GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If str = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Choosing an entry in the export list starts that export at once.
        ExportTo()
    End Sub
    Private Sub ExportTo()
        Dim filepath As String = ""
        ' Each index picks one format: 0 xlsx, 1 xls, 2 PDF, 3 Docx, 4 HTML, 5 CSV, 6 RTF, 7 MHT
        ' and 8 text. Cancelling the save dialog ends the export with no file written. The
        ' exported view is SchView, LedView or GridView1, chosen by the same flags that Escape
        ' checks.
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(filepath)
            Else
                GridView1.ExportToXlsx(filepath)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(filepath)
            Else
                GridView1.ExportToXls(filepath)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(filepath)
            Else
                GridView1.ExportToPdf(filepath)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(filepath)
            Else
                GridView1.ExportToDocx(filepath)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(filepath)
            Else
                GridView1.ExportToHtml(filepath)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(filepath)
            Else
                GridView1.ExportToCsv(filepath)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(filepath)
            Else
                GridView1.ExportToRtf(filepath)
            End If

        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(filepath)
            Else
                GridView1.ExportToMht(filepath)
            End If

        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filepath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(filepath)
            ElseIf LedFlg = True Then
                LedView.ExportToText(filepath)
            Else
                GridView1.ExportToText(filepath)
            End If
        End If

    End Sub
End Class
End Namespace
