' Lists receipts that are not yet adjusted, for a date range, branch and optional account, in a
' DevExpress grid. Load_Details asks the web service for the rows as XML and copies each one into
' M_Dt, with a short voucher-type prefix. It binds M_Dt to GridView1, groups the rows by party and
' sums the amounts. Pressing Enter on a row opens the voucher form that matches the row's hidden
' type code. The same grid can be printed with a date-range header or exported in one of nine
' formats.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Namespace allaNia
Public Class UnAdjRct

    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' Schflg and LedFlg choose which view ExportTo writes out: SchView, then LedView, else
    ''' GridView1. They also decide whether Escape asks to close the form.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused GridView1 row, kept up to date by GridView1_FocusedRowChanged and
    ''' read when Enter opens a voucher.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Backing table for GridView1, rebuilt from scratch on each Load_Details call.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Tpay, Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf, Dtt As Date
    Dim Opb, Clb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Zflg As Double
    Dim Ccol As Integer
    Dim Srow, Scol, Lrow, Lcol As Integer
    Dim Ldt As New DataTable
    ''' <summary>
    ''' Load later overwrites this date with the accounting start date when no account code is
    ''' entered yet.
    ''' </summary>
    Sub Clearall()
        MskDtf.Value = Date.Today
    End Sub
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab on every control except buttons and grids, which keep their own Enter.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DevExpress.XtraGrid.GridControl Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            ' When TxtCode has focus, F3 is left to TxtCode_KeyDown for the account search instead
            ' of opening the grid's find panel.
            If TxtCode.Focused = False Then
                GridView1.ShowFindPanel()
            End If
        End If
    End Sub
    Private Sub SalesJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The panel and grid are sized from the form, so the form must reach the screen's
        ' working-area size first. The grid is 50 pixels shorter than the panel and leaves room
        ' for the controls inside it.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' On first load TxtCode is empty, so the range defaults to the accounting start date
        ' through today. This replaces the date that Clearall set just before.
        If Len(Trim(TxtCode.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If
        ' Branch controls are shown only under branch accounting. A fixed m_BranchCode locks the
        ' box to that code, and a set m_UserBranch disables it entirely.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Not Len(Trim(m_BranchCode)) = 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Not Len(Trim(m_UserBranch)) = 0 Then
                txtBc.Enabled = False
            End If
        End If
        ' Runs after every branch default and override above, so LblBc shows the name of the code
        ' that finally sits in txtBc.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub
    Private Sub Load_Details()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim Ds As New DataSet
        Dim d3 As String = ""
        Dim Dt As New DataTable
        Dim Ty As String = ""
        Dim Ac As String = ""
        ' Tpay is reset and then adds up co_amt for each returned row.
        Tpay = 0
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("s_dt", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vn", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_no", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_des", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_dr", GetType(System.Double)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        DbService1.Url = m_URL
        Try
            ' The service gets the dates as yyyy-MM-dd text, the trimmed branch code and the raw
            ' account code. Its XML reply becomes a DataSet, and only the first table is read.
            Dim UnadjXml As String = DbService1.GetUNADJRCT(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text, "SERVICE_USER", "SERVICE_PASSWORD")
            Ds = XMLToDataSet(UnadjXml, "")
            Dt = Ds.Tables(0)
            For Each dr As DataRow In Dt.Rows
                Tpay = Tpay + rnull(dr("co_amt"))
                ' Ty starts as the raw type code, so any code not listed below shows up unchanged
                ' as the prefix. For example, "01" with co_vn "123" becomes "Rv 123", while an
                ' unknown "X9" with "123" becomes "X9 123".
                Ty = RnullS(dr("co_vtyp"))
                Select Case RnullS(dr("co_vtyp"))
                    Case "01", "50"
                        Ty = "Rv"
                    Case "02"
                        Ty = "Sv"
                    Case "03", "55"
                        Ty = "Pv"
                    Case "04"
                        Ty = "Pu"
                    Case "05"
                        Ty = "Jv"
                    Case "06"
                        Ty = "Pr"
                    Case "07"
                        Ty = "Sr"
                End Select
                ' Party text joins the trimmed ac_nm and ac_pl with one space before Proper is
                ' applied to it.
                Ac = Trim(RnullS(dr("ac_nm"))) & " " & Trim(RnullS(dr("ac_pl")))
                ' Column order must match M_Dt. The date is stored as dd/MM/yyyy text, and the
                ' amount goes through TransformN with width 13 and m_IDecpos, then Val, to fill
                ' the Double column. The raw type code and voucher number go into the hidden
                ' s_vtyp and s_vou columns for the Enter handler. s_flg is always empty here.
                M_Dt.Rows.Add(Format(Rnulld(dr("co_dt")), "dd/MM/yyyy"), Ty & " " & RnullS(dr("co_vn")), RnullS(dr("le_rn")), Proper(Ac), Val(TransformN(rnull(dr("co_amt")), 13, m_IDecpos, True, "")), "", RnullS(dr("co_vtyp")), RnullS(dr("co_vn")))
            Next
            GridView1.Columns.Clear()
            GridControl1.MainView = GridView1
            GridControl1.DataSource = M_Dt
            GridView1.ShowFindPanel()

            ' s_dt holds dd/MM/yyyy text, so a sort on it would be alphabetical rather than by
            ' date. Sorting on that first column is turned off.
            GridView1.Columns.Item(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            GridView1.Columns("s_dr").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("s_dr").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            ' The number of decimals comes from m_IDecpos. With m_IDecpos = 2 the format is "N2",
            ' so 1500 shows as 1,500.00.
            GridView1.Columns("s_dr").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("s_dr").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("s_dr").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("s_dr").Caption = "Amount"
            GridView1.Columns("s_dt").Caption = "Date"
            GridView1.Columns("s_des").Caption = "Party"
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
            Dim item1 As New DevExpress.XtraGrid.GridGroupSummaryItem
            item1.FieldName = "s_dr"
            item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            item1.ShowInGroupColumnFooter = GridView1.Columns("s_dr")
            GridView1.GroupSummary.Add(item1)
            GridView1.Columns.ColumnByFieldName("s_dr").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("s_dr").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString() & "}"
            ' Column index 3 is s_des, so the rows are grouped by party. All groups are expanded
            ' so that each voucher row is visible at once.
            GridView1.Columns.Item(3).GroupIndex = 0
            GridView1.ExpandAllGroups()
            ' Any exception from the service call, the XML parse or the grid setup is caught here
            ' and discarded. The grid then stays empty or only partly set up, and no message is
            ' shown.
            GridV()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the synchronous load runs. The exceptions that
        ' Load_Details handles inside its own Try do not stop the button from being re-enabled.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search, which receives txtBc and an empty filter.
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank branch passes validation without a lookup. An unknown code cancels the event
            ' so focus stays in the box, and a known one refreshes LblBc.
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' Stores the visible position of the focused column, not its field name.
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Works on the row in Crow. Its s_vou value, after rnull, must be nonzero before
                ' any form opens.
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) <> 0 Then
                    ' Each case puts the row's voucher number into the shared m_Gvouno and then
                    ' shows the form for that type code. Only codes listed here open a form, so
                    ' for example a row typed "50" opens nothing.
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
                        Case "Re"
                            m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                            ReVoucher.Show()
                    End Select
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.FieldName = "s_dr" Then
                ' Zero amounts show as blank cells. The stored value stays 0 and still counts in
                ' the sums.
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The print header has the firm name on one line and the report title with the dd/MM/yyyy
        ' date range on the next. A4 margins are set on PrintingSystem1 before the ribbon preview
        ' opens.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Un Adjusted Receipt " & "from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub
    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub Gridview1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            ' Rows whose hidden s_flg is "*" are drawn bold, black on light blue. Load_Details
            ' writes an empty flag into each row it adds.
            Dim Sval As String = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If Sval = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbExport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()
    End Sub
    Private Sub ExportTo()
        Dim filename As String = ""
        ' The suggested file name is always "DAYBOOK". If the save dialog is cancelled, the method
        ' returns without writing anything.
        SaveFileDialog1.FileName = "DAYBOOK"
        ' Indexes 0 to 8 map in order to xlsx, xls, PDF, Docx, HTML, CSV, RTF, MHT and TXT. Any
        ' other index, such as -1 with nothing selected, does nothing.
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToXlsx(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToXlsx(filename)
            Else
                Me.GridView1.ExportToXlsx(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToXls(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToXls(filename)
            Else
                Me.GridView1.ExportToXls(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToPdf(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToPdf(filename)
            Else
                Me.GridView1.ExportToPdf(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToDocx(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToDocx(filename)
            Else
                Me.GridView1.ExportToDocx(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToHtml(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToHtml(filename)
            Else
                Me.GridView1.ExportToHtml(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToCsv(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToCsv(filename)
            Else
                Me.GridView1.ExportToCsv(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToRtf(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToRtf(filename)
            Else
                Me.GridView1.ExportToRtf(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToMht(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToMht(filename)
            Else
                Me.GridView1.ExportToMht(filename)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            filename = SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToText(filename)
            ElseIf LedFlg = True Then
                Me.LedView.ExportToText(filename)
            Else
                Me.GridView1.ExportToText(filename)
            End If
        Else

        End If
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 starts the account search only when the box already holds some text. The search
            ' is limited to accounts matching AC_UNTYP='SD'.
            If Len(Trim(TxtCode.Text)) = 0 Then
            Else
                m_SrchAcmas(TxtCode, "AC_UNTYP='SD'")
            End If
        Else
        End If
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' A blank account code is accepted, and Load_Details then sends an empty code to the
            ' service. An unknown code cancels validation so focus stays put, and a known one
            ' shows the name joined with Acpl in LblAcnm.
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged

    End Sub
End Class
End Namespace
