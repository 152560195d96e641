' A branch-aware report form that loads a register of outgoing post-dated cheques for a date range
' from a web service and shows it in a DevExpress grid. BtnOk runs Load_Details, which calls
' fvGetRptPDCOUTREG, binds the first returned table to GridView1 and configures its columns and
' summaries. Grid events keep Crow in step with the focused row so that Enter can open PDCIn on
' that row's voucher. The same grid can be previewed for printing or exported through CmbExport.
' Schflg and LedFlg pick which view is exported and decide whether Escape offers to close.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Namespace allaNia
Public Class PDCOutreg
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' Schflg and LedFlg select the export source in ExportTo and, while either is True, stop
    ''' Escape from prompting to close.
    ''' </summary>
    Dim Schflg, LedFlg As Boolean
    Dim Schcode, LedCode, Opt As String

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Row handle of the focused grid row, set by GridView1_FocusedRowChanged and read by
    ''' GridView1_KeyDown to find the voucher to open.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Replaced with the service's first result table on every Load_Details call and bound directly
    ''' as the grid's data source.
    ''' </summary>
    Dim M_Dt As New DataTable
    Private Tpay, Trct As Double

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
    ''' Ccol receives the visible index of the focused column from GridView1_FocusedColumnChanged.
    ''' </summary>
    Dim Ccol, Srow, Scol, Lrow, Lcol As Integer
    Dim Ldt As New DataTable
    ''' <summary>
    ''' Built lazily from the first highlighted cell's font, then reused for every highlighted cell.
    ''' </summary>
    Dim BoldFont As Font

    ''' <summary>
    ''' Called from the Load handler before the branch defaults, so the start date is today unless
    ''' the empty-branch path below overrides it.
    ''' </summary>
    Public Sub Clearall()
        MskDtf.Value = Date.Today
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is re-maximized whenever it regains focus.
    ''' </summary>
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' With either flag set, Escape does not prompt; it clears Schflg, so the next Escape
        ' prompts as long as LedFlg is False.
        If e.KeyCode = Keys.Escape Then
            If Not Schflg And Not LedFlg Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then
                Exit Sub
            Else
                SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            GridView1.ShowFindPanel()
        End If
    End Sub

    Private Sub SalesJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form, panel and grid sizes follow the primary screen's working area, leaving margins for
        ' the controls above the grid.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Me.Panel1.Width = Me.Width - 20
        Me.Panel1.Height = Me.Height - 100
        Me.GridControl1.Width = Me.Panel1.Width
        Me.GridControl1.Height = Me.Panel1.Height - 50
        CmbView.SelectedIndex = 0

        Call Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL

        ' This branch runs only when m_DefaultBranch is blank. Only then is the range set from the
        ' accounting start date to today; otherwise MskDtf keeps the value Clearall gave it.
        If Len(Trim(txtBc.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If


        ' Branch controls are shown only with branch accounting. A fixed m_BranchCode makes the
        ' box read-only and skips it in tab order, and a user branch disables it.
        If m_Sysc.BranchAccounting Then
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

        ' Fills LblBc with the name of whichever branch code ended up in txtBc.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. Dates are sent as yyyy/MM/dd strings, the date basis is sent
    ''' as 0 when Optdt is checked and 1 otherwise, and the branch code is trimmed. The field names
    ''' used below must exist in the result; any exception reaches the message box in
    ''' BtnGenerate_Click.
    ''' </summary>
    Private Sub Load_Details()

        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing

        Dim ids As New DataSet
        Dim provdt As DataTable
        Dim strrp, san, sdf, dba, iss As String

        strrp = ""
        provdt = New DataTable
        Dim qry As String = ""
        sdf = ""
        iss = ""
        san = ""
        dba = ""
        Tpay = 0

        M_Dt = New DataTable

        DbService1.Url = m_URL

        ids = DbService1.fvGetRptPDCOUTREG(m_Constring, Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), IIf(Optdt.Checked = True, 0, 1), Trim(txtBc.Text))
        M_Dt = ids.Tables(0)

        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()

        ' Sorting is turned off for the first column of the result.
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False

        GridView1.Columns("LE_AMT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("LE_AMT").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        ' Str adds a leading space for positive numbers, so Trim is needed. For example, m_IDecpos
        ' = 2 gives "N2", and 1234.5 displays as 1,234.50.
        GridView1.Columns("LE_AMT").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))


        GridView1.Columns("LE_AMT").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("LE_AMT").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far


        GridView1.Columns("LE_DT").Width = 60
        GridView1.Columns("LE_CHDT").Width = 60
        GridView1.Columns("LE_RN").Width = 60
        GridView1.Columns("LE_AMT").Width = 60

        ' Hidden columns stay in the data, so LE_VN can still be read for the drill-down in
        ' GridView1_KeyDown.
        GridView1.Columns("LE_VN").Visible = False
        GridView1.Columns("BANK_CODE").Visible = False
        GridView1.Columns("CODE").Visible = False
        GridView1.Columns("LE_FLG").Visible = False
        GridView1.Columns("LE_ID").Visible = False


        GridView1.Columns("LE_AMT").Caption = "Amount"
        GridView1.Columns("LE_RN").Caption = "Cheque.No."
        GridView1.Columns("LE_DT").Caption = "Date"
        GridView1.Columns("LE_CHDT").Caption = "Cheque Date"


        ' Sets the on-screen order: bank, entry date, cheque number, cheque date, party, amount.
        GridView1.Columns("BANK").VisibleIndex = 0
        GridView1.Columns("LE_DT").VisibleIndex = 1
        GridView1.Columns("LE_RN").VisibleIndex = 2
        GridView1.Columns("LE_CHDT").VisibleIndex = 3
        GridView1.Columns("PARTY").VisibleIndex = 4
        GridView1.Columns("LE_AMT").VisibleIndex = 5

        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True

        GridView1.OptionsPrint.AutoWidth = True


        ' Sums LE_AMT within each group and shows it under the amount column in the group footer;
        ' with two decimals, 100 and 250.5 show "Total 350.50".
        Dim bgroupSummary1 As New DevExpress.XtraGrid.GridGroupSummaryItem
        With bgroupSummary1
            .FieldName = "LE_AMT"
            .SummaryType = DevExpress.Data.SummaryItemType.Sum
            .ShowInGroupColumnFooter = Me.GridView1.Columns("LE_AMT")
            .DisplayFormat = "Total {0:n" + m_IDecpos.ToString + "}"
        End With
        ' The summary list is cleared first so repeated generates do not stack duplicate group
        ' totals.
        GridView1.GroupSummary.Clear()
        GridView1.GroupSummary.Add(bgroupSummary1)

        ' Column-level total of LE_AMT across all rows, formatted with the same decimal count as
        ' the group totals.
        GridView1.Columns.ColumnByFieldName("LE_AMT").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("LE_AMT").SummaryItem.DisplayFormat = "Total: {0:n" + m_IDecpos.ToString + "}"

        Dim gr As New DevExpress.XtraGrid.GridGroupSummaryItem

        ' Groups are expanded so every cheque is visible, and GridV then puts keyboard focus on
        ' the grid.
        GridView1.ExpandAllGroups()
        Call GridV()

    End Sub

    Private Sub GridV()

        ' Any failure to focus is ignored, so it cannot abort a load that has already bound its
        ' data.
        Try
            GridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        ' Disabled during the service call to block a second click; Finally turns it back on even
        ' after an error.
        BtnOk.Enabled = False
        Try
            Call Load_Details()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            BtnOk.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' This handler and BtnClose_Click are both wired to BtnClose.Click, so one click runs Close
    ''' and Dispose from each.
    ''' </summary>
    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Call Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 in the branch box opens the branch search helper with txtBc as its target.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty code is accepted as is. An unknown code cancels validation so focus stays in the
    ''' box, and a known code refreshes LblBc. An exception leaves validation passed.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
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

    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter opens PDCIn only when the focused row's LE_VN converts to a nonzero value; m_Gvouno
    ''' passes that voucher number across.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If rnull(GridView1.GetRowCellValue(Crow, "LE_VN")) <> 0 Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "LE_VN"))
                    PDCIn.Show()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Zero amounts are shown as blank text; for example, 0 shows as nothing while 250 still shows
    ''' in the N format.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try

            If e.Column.FieldName = "LE_AMT" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The print header has the firm name on one line and the date range, in dd/MM/yyyy, on the
        ' next.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "PDC Out Register from " + Format(MskDtf.Value, "dd/MM/yyyy") + " To " + Format(MskDtt.Value, "dd/MM/yyyy")

        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        ' Sets A4 paper and narrow margins before the ribbon preview opens for printing or saving.
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4

        GridView1.ShowRibbonPrintPreview()

    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Every focus change, by keyboard or mouse, updates Crow.
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Rows whose s_flg value is "*" get a light blue background, black text and bold font; other
    ''' rows keep the grid's default appearance.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim St As String
        Try
            St = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If St = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                ' Creating the font only once avoids allocating a new Font for each styled cell as
                ' the grid repaints.
                If BoldFont Is Nothing Then BoldFont = New Font(e.Appearance.Font, FontStyle.Bold)
                e.Appearance.Font = BoldFont
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Export starts as soon as a format is picked; choosing the index that is already selected
    ''' does not raise this event, so it does not export again.
    ''' </summary>
    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        Call ExportTo()
    End Sub

    ''' <summary>
    ''' Index 0 to 8 maps to xlsx, xls, PDF, docx, HTML, CSV, RTF, MHT and text. Cancelling the save
    ''' dialog writes nothing. The exported view follows Schflg, then LedFlg, and otherwise
    ''' GridView1.
    ''' </summary>
    Private Sub ExportTo()
        Dim filePath As String = ""
        ' Only the suggested file name is preset; the user can change it in the dialog.
        SaveFileDialog1.FileName = "DAYBOOK"

        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXlsx(filePath)
            ElseIf LedFlg Then
                LedView.ExportToXlsx(filePath)
            Else
                GridView1.ExportToXlsx(filePath)
            End If

        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXls(filePath)
            ElseIf LedFlg Then
                LedView.ExportToXls(filePath)
            Else
                GridView1.ExportToXls(filePath)
            End If

        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToPdf(filePath)
            ElseIf LedFlg Then
                LedView.ExportToPdf(filePath)
            Else
                GridView1.ExportToPdf(filePath)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToDocx(filePath)
            ElseIf LedFlg Then
                LedView.ExportToDocx(filePath)
            Else
                GridView1.ExportToDocx(filePath)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToHtml(filePath)
            ElseIf LedFlg Then
                LedView.ExportToHtml(filePath)
            Else
                GridView1.ExportToHtml(filePath)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToCsv(filePath)
            ElseIf LedFlg Then
                LedView.ExportToCsv(filePath)
            Else
                GridView1.ExportToCsv(filePath)
            End If

        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToRtf(filePath)
            ElseIf LedFlg Then
                LedView.ExportToRtf(filePath)
            Else
                GridView1.ExportToRtf(filePath)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToMht(filePath)
            ElseIf LedFlg Then
                LedView.ExportToMht(filePath)
            Else
                GridView1.ExportToMht(filePath)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            filePath = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToText(filePath)
            ElseIf LedFlg Then
                LedView.ExportToText(filePath)
            Else
                GridView1.ExportToText(filePath)
            End If
        End If
    End Sub

End Class
End Namespace
