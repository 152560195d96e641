Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Namespace allaNia
''' <summary>
''' Collection Statement (Reports > Account Receivable): the customers' receipts between two dates,
''' each with the bills it settled.
''' </summary>
Public Class ColSta
    ''' <summary>
    ''' GetBrmas fills Brdata on load and in txtBc validation; its Brnm feeds LblBc, and its
    ''' BrExists decides whether validation cancels.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' A new table is built on each Load_Details: one row per bill settled, then one closing total
    ''' row, bound to GridControl1.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Holds the handle of the grid's focused row, updated by FocusedRowChanged.
    ''' </summary>
    Dim Crow As Integer

    Private Sub ColSta_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Runs each time the form is activated, so the window is maximized again after it has been
        ' restored.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ColSta_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so a stray Enter on the prompt keeps the
            ' form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves on like Tab, but for buttons and the grid.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is GridControl Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ColSta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form takes the primary screen's working area, and the panel and grid are stretched
        ' to fill it, less fixed pixel margins.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - Panel1.Top - 60
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' The service URL is set before the GetBrmas call below, which is passed DbService1.
        DbService1.Url = m_URL
        ' The default range runs from the accounting start date to today.
        MskDtf.Value = m_Sysc.AcStartDate
        MskDtt.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' With branch accounting a fixed m_BranchCode locks the branch box, as in the Day Book.
        If m_Sysc.BranchAccounting = True Then
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            ' A disabled box takes neither focus nor keys, so neither F3 search nor validation
            ' runs for it.
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        End If
        ' The branch name is looked up only when a code is present; a blank box leaves LblBc
        ' empty.
        If Len(Trim(txtBc.Text)) <> 0 Then
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            LblBc.Text = Brdata.Brnm
        End If
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchBranch(txtBc, "")
        End If
    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' Clicking Close skips the check, so the form can be left while the branch code is still
        ' invalid.
        If ActiveControl Is BtnClose Then Exit Sub
        ' A blank branch takes every branch.
        LblBc.Text = ""
        If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        ' An unknown code cancels, which keeps the focus in the box; LblBc stays blank because it
        ' was cleared above.
        If Brdata.BrExists = False Then
            e.Cancel = True
        Else
            LblBc.Text = Brdata.Brnm
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds M_Dt and fetches the receipts from fvGetRptCOLSTA for the two dates and the branch.
    ''' It walks the rows in the order they are returned, adds one total row at the end, binds the
    ''' table and then formats the number columns.
    ''' </summary>
    Private Sub Load_Details()
        Dim Ds As New DataSet
        Dim Dr As DataRow
        Dim Styp As String = ""
        Dim Trct, Tadj As Double
        ' Columns are cleared so the grid builds them afresh from the new table when it is bound.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Customer", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("RefNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Amount", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("BillNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("BillDate", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Adjusted", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        Ds = DbService1.fvGetRptCOLSTA(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text))
        ' Grouping only compares each row with the one before it, so all rows of one receipt line
        ' must come together in the service's order.
        For Each Dr In Ds.Tables(0).Rows
            ' Tadj adds co_amt on every row, continuation rows included, since each row stands for
            ' one bill settled.
            Tadj = Tadj + rnull(Dr("co_amt"))
            ' A receipt line settling several bills comes once per bill; its amount is written on
            ' the first of them only.
            If Styp <> RnullS(Dr("le_vtyp")) & RnullS(Dr("le_vn")) & "-" & RnullS(Dr("le_sn")) Then
                ' Trct adds le_amt once per receipt line, so a line settling several bills is
                ' counted once.
                Trct = Trct + rnull(Dr("le_amt"))
                ' Amounts pass through TransformN at width 15 and m_IDecpos decimals, and Val
                ' turns the text back into a number for the Double column. A null co_bdt gives an
                ' empty bill date.
                M_Dt.Rows.Add(Format(Rnulld(Dr("le_dt")), "dd/MM/yyyy"), RnullS(Dr("le_vtyp")) & " " & RnullS(Dr("le_vn")), Trim(RnullS(Dr("ac_cod"))),
                              Trim(RnullS(Dr("ac_nm"))) & " " & Trim(RnullS(Dr("ac_pl"))), Trim(RnullS(Dr("le_rn")) & " " & RnullS(Dr("le_chn"))),
                              Val(TransformN(rnull(Dr("le_amt")), 15, m_IDecpos, True, "")), RnullS(Dr("co_bno")),
                              IIf(IsDBNull(Dr("co_bdt")), "", Format(Rnulld(Dr("co_bdt")), "dd/MM/yyyy")), Val(TransformN(rnull(Dr("co_amt")), 15, m_IDecpos, True, "")), "")
            Else
                ' Continuation rows leave the receipt columns blank with Amount 0, so the Amount
                ' column still adds up to Trct.
                M_Dt.Rows.Add("", "", "", "", "", 0, RnullS(Dr("co_bno")), IIf(IsDBNull(Dr("co_bdt")), "", Format(Rnulld(Dr("co_bdt")), "dd/MM/yyyy")),
                              Val(TransformN(rnull(Dr("co_amt")), 15, m_IDecpos, True, "")), "")
            End If
            ' The key is updated after every row, the first one included, so the next row is
            ' compared with this one.
            Styp = RnullS(Dr("le_vtyp")) & RnullS(Dr("le_vn")) & "-" & RnullS(Dr("le_sn"))
        Next
        ' The total row carries "*" in s_flg for RowCellStyle, with Trct under Amount and Tadj
        ' under Adjusted.
        M_Dt.Rows.Add("", "", "", "Total", "", Val(TransformN(Trct, 15, m_IDecpos, True, "")), "", "", Val(TransformN(Tadj, 15, m_IDecpos, True, "")), "*")
        ' Binding after the rows are added gives one grid column per table column, under the same
        ' names the lookups below use.
        GridControl1.DataSource = M_Dt
        ' If any lookup here throws, the rest of the formatting is skipped without a message.
        Try
            For Each Cnm As String In New String() {"Amount", "Adjusted"}
                GridView1.Columns(Cnm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' With m_IDecpos = 2, Str gives " 2", Trim gives "2", and the format becomes "N2",
                ' so 1234.5 shows as 1,234.50.
                GridView1.Columns(Cnm).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns(Cnm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns(Cnm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Next
            GridView1.Columns("Customer").Width = 220
            ' s_flg is hidden; it only drives the row styling.
            GridView1.Columns("s_flg").Visible = False
        Catch ex As Exception
        End Try
        GridView1.Focus()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button is disabled while the report loads, then enabled again.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' The page header is two lines: the firm name, then the date range in dd/MM/yyyy.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Collection Statement from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            ' Balance and total rows carry "*" in s_flg and are drawn bold on light blue.
            If RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg")) = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' Any change of selection starts an export at once.
        ExportTo()
    End Sub

    ''' <summary>
    ''' Exports GridView1 in the format picked in CmbExport: XLSX, XLS, PDF, DOCX, HTML, CSV, RTF,
    ''' MHT or Text.
    ''' </summary>
    Private Sub ExportTo()
        Dim Stp As String
        ' The order must match the Case list below. For example, index 2 gives the default
        ' extension "PDF" and ExportToPdf.
        Dim Ext() As String = {"xlsx", "xls", "PDF", "Docx", "HTML", "CSV", "RTF", "MHT", "TXT"}
        ' No selection (-1) exports nothing.
        If CmbExport.SelectedIndex < 0 Then Exit Sub
        SaveFileDialog1.FileName = "COLSTA"
        SaveFileDialog1.DefaultExt = Ext(CmbExport.SelectedIndex)
        ' Cancelling the dialog exports nothing.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Stp = SaveFileDialog1.FileName
        Select Case CmbExport.SelectedIndex
            Case 0 : GridView1.ExportToXlsx(Stp)
            Case 1 : GridView1.ExportToXls(Stp)
            Case 2 : GridView1.ExportToPdf(Stp)
            Case 3 : GridView1.ExportToDocx(Stp)
            Case 4 : GridView1.ExportToHtml(Stp)
            Case 5 : GridView1.ExportToCsv(Stp)
            Case 6 : GridView1.ExportToRtf(Stp)
            Case 7 : GridView1.ExportToMht(Stp)
            Case 8 : GridView1.ExportToText(Stp)
        End Select
    End Sub
End Class
End Namespace
