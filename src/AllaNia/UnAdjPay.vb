' Lists unadjusted payment entries for a date range, a branch and an optional account. The entries
' come from the web service and appear in a DevExpress grid grouped by party, with a sum for each
' group and a grand total. Load sets up the default dates and how the branch box behaves, and the
' OK button calls Load_Details, which rebuilds M_Dt and binds it to the grid again.
' FocusedRowChanged stores the focused row in Crow, and the grid's Enter handler reads it to open
' the matching voucher form, passing the voucher number through the shared m_Gvouno. Printing and
' the export list work on the grid that is showing.
Imports DevExpress.Printing
Imports allaNia.Module1
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views
Namespace allaNia
Public Class UnAdjPay

    Private Csrdata As New ClassStockReport
    Private Csrdatafn As New ClassStockReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' Together with LedFlg, decides which view ExportTo writes and whether Escape asks to close
    ''' the form.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    ''' <summary>
    ''' Filled by GetBrmas when the form loads and when the branch is validated; BrExists decides
    ''' whether a branch code is accepted, and Brnm supplies LblBc.
    ''' </summary>
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused GridView1 row, kept by FocusedRowChanged and read by the Enter
    ''' handler to fetch that row's voucher type and number.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Replaced by a new table on each Load_Details call and bound as the grid's data source;
    ''' Load_Details relies on its column order, because it groups by the column at index 3 (s_des).
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Reset at the start of Load_Details and then added to with co_amt for every fetched row.
    ''' </summary>
    Dim Tpay As Double
    Dim Trct As Double

    Dim ProdDt As New DataTable
    ''' <summary>
    ''' Filled by GetAcmas in TxtCode_Validating; AcExists decides whether the typed account code is
    ''' accepted.
    ''' </summary>
    Private Acdata As New ClassAcmas
    Private AcdataFn As New ClassAcmasFn
    Dim Dtf As Date, Dtt As Date, Opb As Double

    Dim Pdat As Date
    Dim Acname As String

    Dim LedDt As New DataTable
    Dim Clb As Double, Zflg As Double
    Dim Ccol As Integer, Srow As Integer, Scol As Integer, Lrow As Integer, Lcol As Integer
    Dim Ldt As New DataTable

    ''' <summary>
    ''' Sets the from-date to today; Load then replaces it with the accounting start date when
    ''' TxtCode is empty.
    ''' </summary>
    Sub Clearall()
        MskDtf.Value = Date.Today

    End Sub

    ''' <summary>
    ''' Runs every time the form gains focus, so the form is maximised again after being restored,
    ''' not only when it is first shown.
    ''' </summary>
    Private Sub StockStatement_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Escape asks before closing only when neither Schflg nor LedFlg is set; otherwise it clears
    ''' Schflg and leaves the form open. Enter acts like Tab except on buttons and grids, and F3
    ''' opens the grid's find panel unless the account box has focus.
    ''' </summary>
    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' Also reached when the user answers No, so Escape never falls through to the other
            ' key branches.
            Schflg = False
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep Enter for themselves, so that clicking still works and
            ' GridView1_KeyDown still receives Enter for the voucher drill-down.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is GridControl Then Exit Sub
            ' SendKeys moves focus to the next control in tab order, which lets the user fill the
            ' filter boxes in turn by pressing Enter.
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F3 Then
            If TxtCode.Focused = False Then GridView1.ShowFindPanel()

        End If
    End Sub


    ''' <summary>
    ''' Sizes the form to the primary screen's working area, then lays out Panel1 and the grid from
    ''' that size, leaving 150 pixels for the filter controls and 50 below the grid.
    ''' </summary>
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""

        ' The service URL has to be set before any DbService1 call, including the branch lookup at
        ' the end of this method.
        DbService1.Url = m_URL
        ' TxtCode is normally empty when the form loads, so the date range defaults to the
        ' accounting start date through today.
        If Len(Trim(TxtCode.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If
        ' With branch accounting on, the branch controls are shown. A login branch code replaces
        ' the default and makes the box read-only, and a user branch disables the box entirely.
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
        ' Looks up whichever branch code ended up in txtBc to show its name; when branch
        ' accounting is off the box stays hidden but still supplies the branch filter for
        ' Load_Details.
        Call BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    ''' <summary>
    ''' Fetches the rows, maps each one to an M_Dt row, then binds and formats the grid. It runs
    ''' inside BtnGenerate_Click's Try, so a failure in the service call or a column lookup reaches
    ''' the user as a message box.
    ''' </summary>
    Private Sub Load_Details()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim Ds As DataSet = New DataSet
        Dim fld As String, W_invno As String = ""
        Dim Dt As New DataTable
        Dim [CType] As String = ""
        Dim s_des As String = ""
        Tpay = 0
        ' A new table on each run means rows and grouping from the last run do not linger; the
        ' order in which the columns are added decides the column indexes used further down.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New System.Data.DataColumn("s_dt", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_vn", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_no", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_des", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_dr", GetType(Double)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_flg", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_vtyp", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_vou", GetType(String)))

        ' Dates are sent to the service as yyyy-MM-dd strings; the branch code is trimmed but the
        ' account code is passed exactly as typed, including when it is empty.
        Ds = DbService1.fvGetUNADJPAY(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text)
        Dt = Ds.Tables(0)
        For Each dr As DataRow In Dt.Rows
            Tpay = Tpay + rnull(dr("co_amt"))
            [CType] = RnullS(dr("co_vtyp"))
            fld = RnullS(dr("co_vtyp"))

            ' Turns the numeric voucher type into a two-letter prefix, so co_vtyp "03" with co_vn
            ' "125" shows as "Pv 125". Any type not listed keeps its raw code as the prefix,
            ' because CType was already set to co_vtyp.
            If fld = "01" Or fld = "50" Then
                [CType] = "Rv"
            ElseIf fld = "02" Then
                [CType] = "Sv"
            ElseIf fld = "03" Or fld = "55" Then
                [CType] = "Pv"
            ElseIf fld = "04" Then
                [CType] = "Pu"
            ElseIf fld = "05" Then
                [CType] = "Jv"
            ElseIf fld = "06" Then
                [CType] = "Pr"
            ElseIf fld = "07" Then
                [CType] = "Sr"
            End If

            ' Name and place joined by a space form the grouping text, so the same name with two
            ' different places produces two separate groups.
            s_des = Trim(RnullS(dr("ac_nm"))) & " " & Trim(RnullS(dr("ac_pl")))
            ' Values fill the columns in M_Dt order. s_flg is set empty, so the highlight in
            ' Gridview1_RowCellStyle does not apply, and the raw type and number are kept in the
            ' hidden s_vtyp and s_vou for the Enter drill-down.
            M_Dt.Rows.Add(Format(dr("co_dt"), "dd/MM/yyyy"), [CType] & " " & RnullS(dr("co_vn")), RnullS(dr("le_rn")), Proper(s_des), Val(TransformN(rnull(dr("co_amt")), 13, m_IDecpos, True)), "", RnullS(dr("co_vtyp")), RnullS(dr("co_vn")))
        Next

        ' Clears the columns before binding, so the grid builds them again from M_Dt; the lookups
        ' by field name below need those columns.
        GridView1.Columns.Clear()

        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False

        GridView1.Columns("s_dr").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("s_dr").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        ' Gives a format such as "N2" when m_IDecpos is 2; Str puts a leading space before
        ' positive numbers, which Trim removes.
        GridView1.Columns("s_dr").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("s_dr").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("s_dr").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        GridView1.Columns("s_dr").Caption = "Amount"
        GridView1.Columns("s_dt").Caption = "Date"
        GridView1.Columns("s_des").Caption = "Supplier"
        GridView1.Columns("s_vn").Caption = "Vou.No."
        GridView1.Columns("s_no").Caption = "Ref.No."
        GridView1.Columns("s_des").Width = 200
        GridView1.Columns("s_dt").Width = 80
        GridView1.Columns("s_flg").Visible = False
        GridView1.Columns("s_vtyp").Visible = False
        GridView1.Columns("s_vou").Visible = False

        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue


        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True
        GridView1.GroupSummary.Clear()
        ' Adds a sum of the amounts for each party group, shown under the amount column in the
        ' group footer.
        Dim gs As New DevExpress.XtraGrid.GridGroupSummaryItem()
        gs.FieldName = "s_dr"
        gs.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gs.ShowInGroupColumnFooter = GridView1.Columns("s_dr")
        GridView1.GroupSummary.Add(gs)

        ' Grand total uses the same number of decimals as the cells, for example "Total: 1,250.00"
        ' when m_IDecpos is 2.
        GridView1.Columns.ColumnByFieldName("s_dr").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("s_dr").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"
        ' Column index 3 is s_des, so rows are grouped by party; expanding all groups keeps every
        ' row visible after each load.
        GridView1.Columns.Item(3).GroupIndex = 0
        GridView1.ExpandAllGroups()

        GridV()

    End Sub
    ''' <summary>
    ''' Puts focus in the grid so the user can browse at once and press Enter on a row; a failure to
    ''' focus is ignored.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The button is disabled while loading to block repeat clicks, and enabled again whether the
    ''' load succeeded or failed.
    ''' </summary>
    Private Sub BtnGenerate_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False
        Try
            Load_Details()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        BtnOk.Enabled = True
    End Sub


    ''' <summary>
    ''' Handles BtnClose.Click, as BtnClose_Click below does too; each one closes and disposes the
    ''' form.
    ''' </summary>
    Private Sub btnexit_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' F3 in the branch box opens the branch search with no extra filter; any error from the search
    ''' is ignored.
    ''' </summary>
    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If (e.KeyCode = Keys.F3) Then m_SrchBranch(txtBc, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty code is allowed. An unknown code cancels validation, so focus stays in the box, and
    ''' a known code updates the branch name label.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            Call BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Stores the visible index of the focused column in Ccol.
    ''' </summary>
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter on a row picks the form that matches the row's voucher type. It sets the shared
    ''' m_Gvouno to the row's voucher number before showing that form.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' A row whose s_vou evaluates to zero is skipped, so Enter on it opens nothing.
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) <> 0 Then
                    ' s_vtyp holds the raw co_vtyp, not the display prefix. Several codes share
                    ' one form, for example "03" and "PD" both open Paymentvoucher, and a code
                    ' with no match does nothing.
                    Dim OVtype As String = RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))

                    If OVtype = "OD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()

                    ElseIf OVtype = "OC" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()

                    ElseIf OVtype = "01" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()

                    ElseIf OVtype = "M1" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()

                    ElseIf OVtype = "JX" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()
                    ElseIf OVtype = "60" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()
                    ElseIf OVtype = "JY" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()
                    ElseIf OVtype = "RD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    ElseIf OVtype = "02" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()
                    ElseIf OVtype = "M3" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()

                    ElseIf OVtype = "03" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    ElseIf OVtype = "PD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    ElseIf OVtype = "04" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()
                    ElseIf OVtype = "05" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    ElseIf OVtype = "JD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    ElseIf OVtype = "06" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()
                    ElseIf OVtype = "07" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    ElseIf OVtype = "SD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    ElseIf OVtype = "MJ" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()
                    ElseIf OVtype = "55" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()


                    End If




                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A zero amount shows as blank; the stored value and the group and total sums stay the same.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.FieldName = "s_dr" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

    ''' <summary>
    ''' Prints the grid with a header made of the firm name and the selected date range, on A4 paper
    ''' with narrow margins, through a ribbon print preview.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Un Adjusted Payment from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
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
    ''' Keeps Crow in step with the focused row, so the Enter handler reads the row the user is on.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Rows whose s_flg is "*" get bold black text on light blue; an error while styling is
    ''' ignored, so painting carries on.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle

        Try

            Dim msg As String = RnullS(GridView1.GetRowCellValue((e.RowHandle), "s_flg"))
            If msg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Choosing an entry in the export list starts the export at once.
    ''' </summary>
    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()

    End Sub
    ''' <summary>
    ''' CmbExport's index picks the format: 0 xlsx, 1 xls, 2 PDF, 3 Docx, 4 HTML, 5 CSV, 6 RTF, 7
    ''' MHT, 8 text; any other index does nothing. Cancelling the save dialog leaves without
    ''' exporting.
    ''' </summary>
    Private Sub ExportTo()
        Dim FName As String = ""
        ' The file name is reset on every export; DefaultExt supplies the extension when the user
        ' types none.
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            ' Schflg is checked before LedFlg; when neither is set, the main grid is exported.
            If Schflg = True Then
                SchView.ExportToXlsx(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(FName)
            Else
                GridView1.ExportToXlsx(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(FName)
            Else
                GridView1.ExportToXls(FName)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(FName)
            Else
                GridView1.ExportToPdf(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(FName)
            Else
                GridView1.ExportToDocx(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(FName)
            Else
                GridView1.ExportToHtml(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(FName)
            Else
                GridView1.ExportToCsv(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(FName)
            Else
                GridView1.ExportToRtf(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(FName)
            Else
                GridView1.ExportToMht(FName)
            End If

        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FName = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(FName)
            ElseIf LedFlg = True Then
                LedView.ExportToText(FName)
            Else
                GridView1.ExportToText(FName)
            End If

        Else

        End If
    End Sub

    ''' <summary>
    ''' F3 opens the account search limited to AC_UNTYP='SC', but only when something is already
    ''' typed; with an empty box F3 does nothing.
    ''' </summary>
    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            Call m_SrchAcmas(TxtCode, "AC_UNTYP='SC'")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Works like branch validation: an empty code is allowed, an unknown code cancels so focus
    ''' stays, and a known code shows its name and place in LblAcnm.
    ''' </summary>
    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            Call AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl

        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
