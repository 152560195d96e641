' Lists payment entries for a chosen date range and branch, fetched from the web service, in a
' DevExpress grid with one row per adjustment line and each voucher's own details shown only on
' its first line. Load sizes the form, sets up the branch box and points DbService1 at m_URL; the
' OK button runs Load_Details, which rebuilds M_Dt and binds it to GridView1 with formats and
' totals. GridView1_FocusedRowChanged keeps the focused row handle in Crow, which
' GridView1_KeyDown reads on Enter to set m_Gvouno and open a voucher form chosen by the row's
' s_vtyp. Printing and exporting work on the grid, while Schflg and LedFlg decide which view
' ExportTo writes and whether Escape offers to close.
Namespace allaNia
Public Class SupPayNew
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn

    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' When set, Escape does not offer to close the form, and ExportTo writes SchView instead of
    ''' GridView1.
    ''' </summary>
    Dim Schflg As Boolean
    ''' <summary>
    ''' When set (and Schflg is not), Escape does not offer to close, and ExportTo writes LedView.
    ''' Escape never clears this flag.
    ''' </summary>
    Dim LedFlg As Boolean

    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row, set by GridView1_FocusedRowChanged and read by
    ''' GridView1_KeyDown; it stays 0 until the focus first changes.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Table bound to GridControl1. Load_Details replaces it with a new table on each run, so no
    ''' rows carry over from an earlier run.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Sets only the start date. Load may then replace it with the accounting start date.
    ''' </summary>
    Public Sub Clearall()
        MskDtf.Value = Date.Today
    End Sub
    ''' <summary>
    ''' In Load_Details, Tpay adds each voucher's amount once, on the voucher's first row, and Trct
    ''' sums the adjustment amounts of the current voucher, going back to zero when a new voucher
    ''' starts.
    ''' </summary>
    Dim Tpay, Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf, Dtt As Date
    Dim Opb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Clb As Double
    Dim Zflg As Double
    ''' <summary>
    ''' Ccol holds the visible index of the focused grid column, kept by
    ''' GridView1_FocusedColumnChanged.
    ''' </summary>
    Dim Ccol, Srow, Scol As Integer
    Dim Lrow, Lcol As Integer
    Dim Ldt As New DataTable
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form is activated, so the form is maximized again whenever it regains
        ' focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape asks about closing only when neither flag is set. Otherwise, and also after a No
        ' answer, it clears Schflg, so a second Escape asks unless LedFlg is still set.
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                ' DefaultButton2 makes No the default answer, so pressing Enter on the prompt
                ' keeps the form open.
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab, except on buttons and grids.
            If TypeOf (Me.ActiveControl) Is System.Windows.Forms.Button Or TypeOf (Me.ActiveControl) Is System.Windows.Forms.DataGridView Or TypeOf (Me.ActiveControl) Is DevExpress.XtraGrid.GridControl Then Exit Sub
            ' Sends Tab so Enter moves to the next control in tab order.
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 opens the grid's find panel for searching the listed rows.
            GridView1.ShowFindPanel()
        End If
    End Sub

    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to the screen's working area, then the panel and grid relative to it,
        ' leaving room for the controls above and below them.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size

        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 100
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Clearall()


        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL

        ' The box can only be blank here when m_DefaultBranch is blank. Only in that case are the
        ' dates reset to the accounting start date and today; otherwise MskDtf stays at today from
        ' Clearall.
        If Len(Trim(txtBc.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If
        ' With branch accounting on, the branch controls are shown. A non-empty m_BranchCode locks
        ' the box to that code and drops it from the tab order, and a non-empty m_UserBranch
        ' disables it.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Not Len(Trim(m_BranchCode)) = 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Not Len(Trim(m_UserBranch)) = 0 Then txtBc.Enabled = False
        End If
        ' Fills the branch name label from whatever code is now in the box, whether or not branch
        ' accounting is on.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, Me.DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    ''' <summary>
    ''' Rebuilds the report: fetches rows for the date range and branch, flattens them into M_Dt,
    ''' then binds and formats GridView1. Exceptions are not caught here; BtnGenerate_Click shows
    ''' their message.
    ''' </summary>
    Private Sub Load_Details()
        Dim itm As String
        Dim ds As New DataSet
        Dim sdat As String
        Dim Refno, Code, Name As String
        Dim amt As Double
        ' Clearing the columns lets the grid re-create them from M_Dt's schema when it is bound
        ' again.
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        itm = ""
        Dim DTrates As New DataTable
        Refno = ""
        Dim STyp As String = ""
        Code = ""
        sdat = ""
        Tpay = 0
        M_Dt = New DataTable
        ' Column order matters: the Rows.Add call below fills these eleven columns by position.
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Name", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Amount", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("BillNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("BillDate", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("AdjAmt", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("flg", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        DbService1.Url = m_URL

        ' Dates go to the service as yyyy-MM-dd text, so the request does not depend on the
        ' machine's date culture. Only the first returned table is read.
        ds = DbService1.fvGetSUPPAY(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), txtBc.Text)
        DTrates = ds.Tables(0)


        ' Each row is one adjustment line. Consecutive rows with the same le_vtyp, le_vn and le_sn
        ' belong to one voucher, and only consecutive rows are merged, so the grouping relies on
        ' the order the service returns.
        For Each row As DataRow In DTrates.Rows
            ' A row whose key differs from the previous row's starts a new voucher. For example,
            ' with keys 03121, 03121, 03131, rows one and three carry the code, name, date,
            ' reference and amount, and row two carries only its bill fields.
            If STyp <> Trim(RnullS(row.Item("le_vtyp")) & RnullS(row.Item("le_vn")) & RnullS(row.Item("le_sn"))) Then
                Tpay = Tpay + rnull(row.Item("le_amt"))
                Trct = 0
                Code = RnullS(row.Item("ac_cod"))
                Name = RnullS(row.Item("ac_nm"))
                ' The reference shows le_rn and le_rem, each trimmed and joined by one space.
                Refno = Trim(RnullS(row.Item("le_rn"))) & " " & Trim(RnullS(row.Item("le_rem")))
                sdat = Format(Rnulld(row.Item("le_dt")), "dd-MM-yyyy")
                amt = rnull(row.Item("le_amt"))
            End If
            Trct = Trct + rnull(row.Item("co_amt"))
            ' Amounts are rounded to m_IDecpos places through TransformN and turned back into
            ' numbers with Val. A null bill date becomes an empty string. Every row, including
            ' continuation rows, gets the voucher number and type in s_vou and s_vtyp.
            M_Dt.Rows.Add(Code, Name, sdat, Refno, Val(TransformN(amt, 13, m_IDecpos)), RnullS(row.Item("co_bno")), IIf(IsDBNull(row.Item("co_bdt")), "", Format(Rnulld(row.Item("co_bdt")), "dd/MM/yyyy")), Val(TransformN(rnull(row.Item("co_amt")), 13, m_IDecpos)), "", rnull(row.Item("le_vn")), RnullS(row.Item("le_vtyp")))
            ' Blanking these makes the following rows of the same voucher show only their bill
            ' details, and puts 0 in Amount so each voucher's amount is counted once in the
            ' totals.
            Code = ""
            Name = ""
            Refno = ""
            sdat = ""
            amt = 0
            ' Remembers this row's voucher key for the comparison on the next row.
            STyp = Trim(RnullS(row.Item("le_vtyp")) & RnullS(row.Item("le_vn")) & RnullS(row.Item("le_sn")))
        Next


        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        ' Binding the new table makes the grid create one column per M_Dt column, which the
        ' settings below refer to by name.
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()


        With GridView1
            ' Sorting on Code or Amount would move the blank continuation rows away from the row
            ' that carries their voucher's details.
            GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Amount").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            ' The format is "N" plus the decimal count. Str(2) gives " 2", and Trim makes the
            ' format "N2", so 1234.5 shows as 1,234.50.
            GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            GridView1.Columns("AdjAmt").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("AdjAmt").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            GridView1.Columns("AdjAmt").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("AdjAmt").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("AdjAmt").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            GridView1.Columns("Name").Width = 200
            GridView1.Columns("Date").Width = 80
            ' These columns stay in the data but are hidden. GridView1_KeyDown reads s_vou and
            ' s_vtyp from them.
            GridView1.Columns("flg").Visible = False
            GridView1.Columns("s_vou").Visible = False
            GridView1.Columns("s_vtyp").Visible = False
        End With
        GridView1.Appearance.GroupFooter.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GridView1.OptionsPrint.PrintHeader = True
        Me.GridView1.OptionsPrint.AutoWidth = True
        ' Adds sum totals for Amount and AdjAmt to group footers and to the column footer. Because
        ' continuation rows hold 0 in Amount, a voucher of 500 paid against bills of 300 and 200
        ' totals 500 in both columns.
        Me.GridView1.GroupSummary.Clear()
        Dim item As New DevExpress.XtraGrid.GridGroupSummaryItem()
        item.FieldName = "Amount"
        item.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item.ShowInGroupColumnFooter = GridView1.Columns("Amount")
        item.DisplayFormat = "Total {0:n" & m_IDecpos.ToString() & "}"
        Me.GridView1.GroupSummary.Add(item)
        Me.GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString() & "}"

        Dim ite As New DevExpress.XtraGrid.GridGroupSummaryItem()
        ite.FieldName = "AdjAmt"
        ite.SummaryType = DevExpress.Data.SummaryItemType.Sum
        ite.ShowInGroupColumnFooter = GridView1.Columns("AdjAmt")
        ite.DisplayFormat = "Total {0:n" & m_IDecpos.ToString() & "}"
        Me.GridView1.GroupSummary.Add(ite)
        Me.GridView1.Columns.ColumnByFieldName("AdjAmt").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns.ColumnByFieldName("AdjAmt").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString() & "}"
        ' Only matters once the user groups by a column; all groups then start expanded.
        Me.GridView1.ExpandAllGroups()
        GridV()
    End Sub
    ''' <summary>
    ''' Moves focus to the grid after a load; any focus error is ignored.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Disabling the button stops a second load from starting while one runs. Finally turns it
        ' back on even when the load fails.
        BtnOk.Enabled = False
        Try
            Load_Details()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            BtnOk.Enabled = True
        End Try
    End Sub
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' Closes the form, then disposes it.
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search, which works with txtBc. Errors from the search are
                ' ignored.
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty code passes validation. An unknown code sets e.Cancel, which keeps focus in
            ' the box, and the label changes only when the branch exists.
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            Else
                BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, Me.DbService1)
                If Brdata.BrExists = False Then
                    e.Cancel = True
                    Exit Sub
                Else
                    LblBc.Text = Brdata.Brnm
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GridView1_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' Errors, for example when no column has focus, are ignored.
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Works on any row of a voucher, since every row holds s_vou. A zero or blank
                ' voucher number does nothing.
                If Not rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then
                    ' The voucher type selects which form to open. Several codes share a form, for
                    ' example 01 and RD both open ReceiptVoucher. Types not listed do nothing.
                    Select Case RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                        Case "OD"

                            ' m_Gvouno is set before Show, so the voucher number reaches the form
                            ' through this shared variable.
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
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Zero amounts show as blank text, so continuation rows and vouchers with no
            ' adjustment show empty cells instead of 0.
            If e.Column.ToString = "Amount" Or e.Column.ToString = "AdjAmt" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With Me.GridView1
            ' The print header has the firm name on one line and the report date range, as
            ' dd/MM/yyyy, on the next.
            .OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Payment Report from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        End With
        ' Uses A4 paper with narrow margins before opening the ribbon print preview of the grid.
        Me.PrintingSystem1.PageSettings.TopMargin = 0
        Me.PrintingSystem1.PageSettings.BottomMargin = 5
        Me.PrintingSystem1.PageSettings.LeftMargin = 5
        Me.PrintingSystem1.PageSettings.RightMargin = 5
        Me.PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
    End Sub
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Stores the new row handle so GridView1_KeyDown reads the row the user is on.
        Crow = e.FocusedRowHandle
    End Sub
    Private Sub Gridview1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim Stk As String
        Try
            ' Rows whose s_flg value is "*" get a light blue background and bold black text. Any
            ' error while reading is ignored and the row keeps its normal style.
            Stk = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If Stk = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub CmbExport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Choosing a format in the list starts an export right away.
        ExportTo()
    End Sub
    ''' <summary>
    ''' The list index picks the format: 0 xlsx, 1 xls, 2 PDF, 3 Docx, 4 HTML, 5 CSV, 6 RTF, 7 MHT,
    ''' 8 TXT. Any other index does nothing. Cancelling the save dialog ends the export with no file
    ''' written.
    ''' </summary>
    Private Sub ExportTo()
        Dim Sfile As String = ""
        ' Each save dialog starts with the file name DAYBOOK.
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            ' The view written out is SchView when Schflg is set, otherwise LedView when LedFlg is
            ' set, otherwise GridView1. The same order applies to every format below.
            If Schflg Then
                SchView.ExportToXlsx(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToXlsx(Sfile)
            Else
                GridView1.ExportToXlsx(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXls(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToXls(Sfile)
            Else
                GridView1.ExportToXls(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToPdf(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToPdf(Sfile)
            Else
                GridView1.ExportToPdf(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToDocx(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToDocx(Sfile)
            Else
                GridView1.ExportToDocx(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToHtml(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToHtml(Sfile)
            Else
                GridView1.ExportToHtml(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToCsv(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToCsv(Sfile)
            Else
                GridView1.ExportToCsv(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToRtf(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToRtf(Sfile)
            Else
                GridView1.ExportToRtf(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToMht(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToMht(Sfile)
            Else
                GridView1.ExportToMht(Sfile)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Sfile = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToText(Sfile)
            ElseIf LedFlg Then
                LedView.ExportToText(Sfile)
            Else
                GridView1.ExportToText(Sfile)
            End If
        Else

        End If
    End Sub
End Class
End Namespace
