' Shows a ledger extract for one account over a date range, optionally narrowed by narration text
' and branch, in a DevExpress grid, and lets the user open the voucher behind a row, print the
' grid or export it. Load sets the default dates and branch controls from global settings, and the
' Validating handlers on TxtCode and txtBc look up the account and branch names. The OK button
' runs Load_Details, which fetches rows from the web service, splits each amount into Debit or
' Credit and appends a total row flagged "*". Focus events keep Crow current. Enter on the grid
' reads the hidden s_vtyp and s_vou columns to pick a voucher form and passes the number through
' m_Gvouno.
Namespace allaNia
Public Class NarLedNew
    ''' <summary>
    ''' Trct and Tpay are the running credit and debit totals for one Load_Details run. Rct and Pay
    ''' hold the current row's credit and debit, and each row sets one of them to zero.
    ''' </summary>
    Dim Opb, Trct, Rct, Pay, Tpay As Double
    Dim Pdat As Date
    Dim Clb As Double
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' These flags decide what Escape does and which view ExportTo writes. With both False, Escape
    ''' asks to exit and export uses GridView1.
    ''' </summary>
    Dim Schflg, LedFlg As Boolean
    Dim Schcode, LedCode, Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row, set by GridView1_FocusedRowChanged and read when Enter
    ''' is pressed in the grid.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Rebuilt on every Load_Details and bound as the grid's data source.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf, Dtt As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Zflg As Double
    ''' <summary>
    ''' Ccol holds the visible index of the focused grid column.
    ''' </summary>
    Dim Ccol, Srow, Scol, Lrow, Lcol As Integer
    Dim Ldt As New DataTable
    ''' <summary>
    ''' Row handle that GridV refocuses after a reload. It is reset to 0 on load and set to Crow
    ''' when Enter opens a voucher.
    ''' </summary>
    Dim Mrow As Integer
    ''' <summary>
    ''' Load calls this before its empty-code check, which may then replace the date with the
    ''' accounting start date.
    ''' </summary>
    Sub Clearall()
        MskDtf.Value = Date.Today
    End Sub
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so a restored window is maximised again whenever the form
        ' regains focus.
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim yn As Boolean
        ' Escape asks to exit only when neither Schflg nor LedFlg is set. Otherwise it only clears
        ' Schflg, so a later Escape can prompt for exit.
        If e.KeyCode = Keys.Escape Then
            If Schflg = False And LedFlg = False Then
                yn = MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes
                If yn = True Then
                    Close()
                    Exit Sub
                End If
            End If
            Schflg = False

        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab everywhere except on buttons and grids, so buttons still click
            ' and Enter in the grid reaches GridView1_KeyDown.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 in TxtCode is left to TxtCode_KeyDown for the account search. Anywhere else it
            ' opens the grid's find panel.
            If TxtCode.Focused = False Then
                GridView1.ShowFindPanel()
            End If
        End If
    End Sub

    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sizes are taken from the form. For example, a 1366x728 working area gives a 1346x578
        ' panel and a 1331x528 grid.
        Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Width - 20
        Panel1.Height = Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height - 50
        CmbView.SelectedIndex = 0
        Mrow = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' With no account code entered, the range defaults to the accounting start date through
        ' today.
        If Len(Trim(TxtCode.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If
        ' Branch controls are shown only under branch accounting. A set m_BranchCode fixes the
        ' field to that branch, and a set m_UserBranch disables the field entirely.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Not (Len(Trim(m_BranchCode)) = 0) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Not (Len(Trim(m_UserBranch)) = 0) Then
                txtBc.Enabled = False
            End If

        End If
        ' Looks up whichever branch code ended up in txtBc and shows its name.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
        ' Suggestions come from DataCollection. Entries containing "|" are cut down to the code in
        ' TxtCode_Validating.
        TxtCode.AutoCompleteMode = AutoCompleteMode.Suggest
        TxtCode.AutoCompleteSource = AutoCompleteSource.CustomSource
        TxtCode.AutoCompleteCustomSource = DataCollection
    End Sub

    ''' <summary>
    ''' Clears the grid, reloads the account name and rebuilds M_Dt from the service's first table.
    ''' It then formats the columns and refocuses the remembered row.
    ''' </summary>
    Private Sub Load_Details()
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
        LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
        Dim dtable As New DataTable
        Dim eds3 As New DataSet
        Dim [cstr], sp_type As String
        ' The totals are reset so repeated runs do not accumulate. Rct and Pay need no reset
        ' because every row assigns both.
        Trct = 0
        Tpay = 0

        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Debit", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Credit", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Remark", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Narration", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Branch", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))

        ' Format and CDate turn each picker value into a date with no time part before it is sent
        ' with the narration, account and branch filters.
        eds3 = DbService1.fvGetNARLEDGER(m_Constring, Trim(TxtNar.Text), CDate(Format(MskDtf.Value, "yyyy-MM-dd")), CDate(Format(MskDtt.Value, "yyyy-MM-dd")), Trim(TxtCode.Text), Trim(txtBc.Text), "Galnerel_Kluster", "<password>")
        dtable = eds3.Tables(0)
        For Each drow As DataRow In dtable.Rows
            ' le_tc "1" inverts the sign rule. With le_tc "1", le_amt -250 becomes a credit: Rct
            ' 250, Pay 0, Trct +250. With any other le_tc, le_amt -250 becomes a debit: Pay 250,
            ' Tpay +250.
            If RnullS(drow("le_tc")) = "1" Then
                If rnull(drow("LE_AMT")) < 0 Then
                    Trct = Trct + Math.Abs(rnull(drow("le_amt")))
                    Rct = Math.Abs(rnull(drow("le_amt")))
                    Pay = 0
                    [cstr] = "By "
                Else
                    Tpay = Tpay + rnull(drow("le_amt"))
                    Pay = rnull(drow("le_amt"))
                    [cstr] = "To "
                    Rct = 0
                End If
            Else
                If rnull(drow("LE_AMT")) < 0 Then
                    Tpay = Tpay + Math.Abs(rnull(drow("le_amt")))
                    Pay = Math.Abs(rnull(drow("le_amt")))
                    [cstr] = "To "
                    Rct = 0
                Else
                    Trct = Trct + rnull(drow("le_amt"))
                    Rct = rnull(drow("le_amt"))
                    Pay = 0
                    [cstr] = "By "
                End If
            End If
            ' Starts from the raw code so unlisted types such as "M1" show as they are. Listed
            ' codes become short labels, so type "50" with number 123 shows as "Rv 123".
            sp_type = RnullS(drow("le_vtyp"))
            Select Case RnullS(drow("le_vtyp"))

                Case "01", "50"
                    sp_type = "Rv"
                Case "02"
                    sp_type = "Sv"
                Case "03", "55"
                    sp_type = "Pv"
                Case "04"
                    sp_type = "Pu"
                Case "05"
                    sp_type = "Jv"
                Case "06"
                    sp_type = "Pr"
                Case "07"
                    sp_type = "Sr"
                Case "60"
                    sp_type = "Cntra"
                Case "OD"
                    sp_type = "DR"
                Case "OC"
                    sp_type = "CR"
            End Select
            Dim acnm As String

            acnm = Trim(RnullS(drow("ac_nm")))
            ' Debit takes Pay and Credit takes Rct, both as text from TransformN with m_IDecpos
            ' decimals. The raw type and number go into the hidden s_vtyp and s_vou columns for
            ' the Enter handler.
            M_Dt.Rows.Add(Format(drow("le_dt"), "dd/MM/yyyy"), sp_type & " " & RnullS(drow("le_vn")), RnullS(drow("le_rn")), Proper(acnm), TransformN(Pay, 13, m_IDecpos), TransformN(Rct, 13, m_IDecpos), RnullS(drow("le_rem")), RnullS(drow("na_nar")), RnullS(drow("br_nm")), RnullS(drow("le_vtyp")), RnullS(drow("le_vn")))
        Next
        ' The total row carries "*" in s_flg, which Gridview1_RowCellStyle uses to highlight it.
        ' Its blank s_vtyp matches none of the types in GridView1_KeyDown.
        M_Dt.Rows.Add("Total", "", "", "", TransformN(Tpay, 13, m_IDecpos), TransformN(Trct, 13, m_IDecpos), "", "", "", "", "", "*")


        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()

        ' Date holds dd/MM/yyyy text, which as a string would sort by day before month, so sorting
        ' on that column is turned off.
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        GridView1.Columns("Debit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric

        GridView1.Columns("Debit").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False


        GridView1.Columns("Credit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Str(2) gives " 2" with a leading space, so Trim is needed to build "N2".
        GridView1.Columns("Debit").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Credit").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Debit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Debit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Credit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("Credit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        GridView1.Columns("Particulars").Width = 200
        GridView1.Columns("Date").Width = 80
        ' The helper columns are hidden but can still be read through GetRowCellValue.
        GridView1.Columns("s_flg").Visible = False
        GridView1.Columns("s_vtyp").Visible = False
        GridView1.Columns("s_vou").Visible = False
        ' Branch is shown only under branch accounting with an empty branch field, when rows may
        ' come from several branches.
        If m_Sysc.BranchAccounting = False Or Not (Len(Trim(txtBc.Text)) = 0) Then GridView1.Columns("Branch").Visible = False
        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True
        GridV()
    End Sub
    ''' <summary>
    ''' Puts the focused row back at Mrow and gives the grid keyboard focus so Enter goes to it. Any
    ''' error is ignored.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while Load_Details runs and is enabled again when it returns.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub
    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 in the branch field opens the branch search for txtBc.
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' An empty branch is accepted without lookup. An unknown code cancels validation so focus
    ''' stays in the field. Errors leave the value accepted.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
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
            Exit Sub
        End Try
    End Sub

    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' Stores the visible index of the newly focused column.
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Enter saves Crow into Mrow so the next reload returns to this row. A non-zero s_vou picks a
    ''' form by s_vtyp, and m_Gvouno is set before Show so it holds that number when the form opens.
    ''' Several codes share a form: "01" and "RD" open ReceiptVoucher, "03" and "PD" open
    ''' Paymentvoucher, "05" and "JD" open Journalvoucher, and "07" and "SD" open
    ''' SalesReturnvoucher. Types not listed open nothing. Conversion errors are swallowed.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            Dim Dtype As String
            If e.KeyCode = Keys.Return Then
                Mrow = Crow
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) <> 0 Then
                    Dtype = RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                    If Dtype = "OD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()

                    ElseIf Dtype = "OC" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()

                    ElseIf Dtype = "01" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()

                    ElseIf Dtype = "M1" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()

                    ElseIf Dtype = "JX" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()

                    ElseIf Dtype = "60" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()

                    ElseIf Dtype = "JY" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()

                    ElseIf Dtype = "RD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()

                    ElseIf Dtype = "02" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()

                    ElseIf Dtype = "M3" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()

                    ElseIf Dtype = "03" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()

                    ElseIf Dtype = "PD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()

                    ElseIf Dtype = "04" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()

                    ElseIf Dtype = "05" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()

                    ElseIf Dtype = "JD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()

                    ElseIf Dtype = "06" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()

                    ElseIf Dtype = "07" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()

                    ElseIf Dtype = "SD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()

                    ElseIf Dtype = "MJ" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BrJVXgrid.Show()

                        'Advance


                    ElseIf Dtype = "50" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()

                    ElseIf Dtype = "55" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()

                    End If

                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub NarLedNew_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' An account code refused by TxtCode_Validating does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Zero amounts show as blank, so a credit row shows an empty Debit cell, and a total
            ' of zero is also blank.
            If e.Column.ToString = "Debit" Or e.Column.ToString = "Credit" Or e.Column.ToString = "Payment" Or e.Column.ToString = "Receipt" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The preview header holds the firm name, the account label and the date range. The page
        ' is A4 with a top margin of 0 and margins of 5 on the other sides.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Ledger Extract of " & LblAcnm.Text & " from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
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
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Keeps Crow in step with the grid so the Enter handler reads the focused row.
        Crow = e.FocusedRowHandle
    End Sub
    Private Sub Gridview1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            Dim s_flg As String
            ' Only the total row carries "*", and it is drawn bold black on light blue. Errors are
            ' ignored so painting continues.
            s_flg = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If s_flg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Export runs when the selection changes, so choosing the same format again does not
        ' export again.
        ExportTo()
    End Sub
    ''' <summary>
    ''' Indexes 0 to 8 select xlsx, xls, PDF, Docx, HTML, CSV, RTF, MHT and TXT, each with "DAYBOOK"
    ''' as the proposed file name. A cancelled dialog writes nothing. The view written is SchView
    ''' when Schflg is set, else LedView when LedFlg is set, else GridView1.
    ''' </summary>
    Private Sub ExportTo()
        Dim FN As String = ""
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(FN)
            Else
                GridView1.ExportToXlsx(FN)
            End If

        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(FN)
            Else
                GridView1.ExportToXls(FN)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(FN)
            Else
                GridView1.ExportToPdf(FN)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(FN)
            Else
                GridView1.ExportToDocx(FN)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(FN)
            Else
                GridView1.ExportToHtml(FN)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(FN)
            Else
                GridView1.ExportToCsv(FN)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(FN)
            Else
                GridView1.ExportToRtf(FN)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(FN)
            Else
                GridView1.ExportToMht(FN)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            FN = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(FN)
            ElseIf LedFlg = True Then
                LedView.ExportToText(FN)
            Else
                GridView1.ExportToText(FN)
            End If
        Else
        End If
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        ' F3 opens the account search only when some text is already in TxtCode. With empty text
        ' it does nothing.
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) <> 0 Then
                m_SrchAcmas(TxtCode, "")
            End If
        End If
    End Sub



    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to a date or branch field or to Close skips the account check, so those can
            ' be used with no valid code entered.
            If ActiveControl Is MskDtf Or ActiveControl Is MskDtt Or ActiveControl Is txtBc Or ActiveControl Is BtnClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
            Dim Pos
            ' Takes the text after the first "|", as in the autocomplete entries. Text with no "|"
            ' is checked as typed.
            Pos = Split(TxtCode.Text, "|")
            ' "A|B|C" becomes "B". The piece is not trimmed, so "Name| 1001" leaves " 1001" in the
            ' field.
            If UBound(Pos) >= 1 Then TxtCode.Text = Pos(1)
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            ' An unknown account cancels validation and keeps focus in TxtCode. A known one shows
            ' its name and place in LblAcnm.
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
            End If
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub TxtCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub
End Class
End Namespace
