Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Namespace allaNia
''' <summary>
''' PDC IN Register (PDC > PDC IN Register): the post-dated cheques received in a period, by issue
''' date or by cheque date, in the layout of PDCOutreg. Enter on a row opens its PDC In voucher.
''' </summary>
Public Class PDCInreg
    ''' <summary>
    ''' When False, Escape asks before closing; every Escape leaves it False.
    ''' </summary>
    Dim Schflg As Boolean
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row, updated on each focus change and read when Enter opens a
    ''' voucher.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Report rows returned by the service, bound to the grid.
    ''' </summary>
    Dim M_Dt As New DataTable

    Private Sub PDCInreg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Escape asks before closing, Enter acts as Tab except on buttons and data grids, and F3 opens
    ''' the grid's find panel.
    ''' </summary>
    Private Sub PDCInreg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Not Schflg Then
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

    Private Sub PDCInreg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form fills the primary screen's working area, and the panel and grid are sized from
        ' it, leaving room for the controls around them.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Me.Panel1.Width = Me.Width - 20
        Me.Panel1.Height = Me.Height - 100
        Me.GridControl1.Width = Me.Panel1.Width
        Me.GridControl1.Height = Me.Panel1.Height - 50
        CmbView.SelectedIndex = 0
        MskDtf.Value = Date.Today
        DbService1.Url = m_URL

        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' With no default branch, the range runs from the accounting start date to today;
        ' otherwise only the from-date is set, to today.
        If Len(Trim(txtBc.Text)) = 0 Then
            MskDtf.Text = m_Sysc.AcStartDate
            MskDtt.Text = Date.Today
        End If
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A user bound to a branch gets it fixed and skipped by Tab.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        End If
        ' Shows the name of the branch in the box.
        BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
        LblBc.Text = Brdata.Brnm
    End Sub

    ''' <summary>
    ''' Replaces the grid's data with a fresh service query and reapplies the column layout each
    ''' time, since Columns.Clear drops the previous layout.
    ''' </summary>
    Private Sub Load_Details()
        Dim ids As New DataSet
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable

        DbService1.Url = m_URL
        ' Dates go as yyyy/MM/dd text, the mode is 0 when Optdt is checked and 1 otherwise, and
        ' the branch code is sent trimmed.
        ids = DbService1.fvGetRptPDCINREG(m_Constring, Format(MskDtf.Value, "yyyy/MM/dd"), Format(MskDtt.Value, "yyyy/MM/dd"), IIf(Optdt.Checked = True, 0, 1), Trim(txtBc.Text))
        M_Dt = ids.Tables(0)

        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()

        ' Amounts show right-aligned with m_IDecpos decimals; with 2 the format string is N2.
        GridView1.Columns("LE_AMT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("LE_AMT").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("LE_AMT").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView1.Columns("LE_AMT").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        ' These columns are hidden; LE_VN, LE_VTYP and s_flg are still read by the handlers below.
        GridView1.Columns("LE_VN").Visible = False
        GridView1.Columns("LE_VTYP").Visible = False
        GridView1.Columns("BANK_CODE").Visible = False
        GridView1.Columns("CODE").Visible = False
        GridView1.Columns("LE_FLG").Visible = False
        GridView1.Columns("LE_ID").Visible = False
        GridView1.Columns("s_flg").Visible = False

        GridView1.Columns("LE_AMT").Caption = "Amount"
        GridView1.Columns("LE_RN").Caption = "Cheque.No."
        GridView1.Columns("LE_DT").Caption = "Date"
        GridView1.Columns("LE_CHDT").Caption = "Cheque Date"

        ' Sets the visible order: bank, date, cheque number, cheque date, party, amount.
        GridView1.Columns("BANK").VisibleIndex = 0
        GridView1.Columns("LE_DT").VisibleIndex = 1
        GridView1.Columns("LE_RN").VisibleIndex = 2
        GridView1.Columns("LE_CHDT").VisibleIndex = 3
        GridView1.Columns("PARTY").VisibleIndex = 4
        GridView1.Columns("LE_AMT").VisibleIndex = 5

        ' The amount column gets a summed footer, for example "Total: {0:n2}" with two decimals.
        GridView1.Columns.ColumnByFieldName("LE_AMT").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("LE_AMT").SummaryItem.DisplayFormat = "Total: {0:n" + m_IDecpos.ToString + "}"
        GridView1.Focus()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button stays disabled during the query, so a second click cannot start another load.
        BtnOk.Enabled = False
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        ' Dispose follows Close so the form's resources are released.
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank branch is allowed here and sent to the report as it is; an unknown one holds
            ' focus.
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

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            ' Enter opens the row's PDC In voucher (type PI) through m_Gvouno.
            If e.KeyCode = Keys.Enter Then
                ' Only rows with a voucher number and type PI open. m_Gvouno carries the number,
                ' and PDCIn loads it when its voucher box gains focus.
                If rnull(GridView1.GetRowCellValue(Crow, "LE_VN")) <> 0 And RnullS(GridView1.GetRowCellValue(Crow, "LE_VTYP")) = "PI" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "LE_VN"))
                    PDCIn.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.ToString = "LE_AMT" Then
                ' A zero amount shows as a blank cell.
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            ' Realised cheques stand out.
            If RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg")) = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The printout's page header is the firm name and the date range, on A4 with narrow
        ' margins.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "PDC In Register from " + Format(MskDtf.Value, "dd/MM/yyyy") + " To " + Format(MskDtt.Value, "dd/MM/yyyy")
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Ext must keep the order of the combo's items and of the Select Case below, index for
        ' index; for example, index 2 saves a PDF.
        Dim Ext As String() = {"xlsx", "xls", "PDF", "Docx", "HTML", "CSV", "RTF", "MHT", "TXT"}
        If CmbExport.SelectedIndex < 0 Then Exit Sub
        SaveFileDialog1.FileName = "PDCINREG"
        SaveFileDialog1.DefaultExt = Ext(CmbExport.SelectedIndex)
        ' Cancelling the dialog exports nothing.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim filePath As String = SaveFileDialog1.FileName
        Select Case CmbExport.SelectedIndex
            Case 0 : GridView1.ExportToXlsx(filePath)
            Case 1 : GridView1.ExportToXls(filePath)
            Case 2 : GridView1.ExportToPdf(filePath)
            Case 3 : GridView1.ExportToDocx(filePath)
            Case 4 : GridView1.ExportToHtml(filePath)
            Case 5 : GridView1.ExportToCsv(filePath)
            Case 6 : GridView1.ExportToRtf(filePath)
            Case 7 : GridView1.ExportToMht(filePath)
            Case 8 : GridView1.ExportToText(filePath)
        End Select
    End Sub
End Class
End Namespace
