Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Namespace allaNia
''' <summary>
''' Branchwise Ledger Balance (Reports): an account's opening balance, debits, credits and closing
''' balance in each branch over a period, with their totals.
''' </summary>
Public Class BrLedBalance
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' M_Dt is rebuilt by each Load_Details run and is bound to the grid, so printing and exporting
    ''' use whatever the last run produced.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Crow is kept equal to the grid's focused row handle by GridView1_FocusedRowChanged.
    ''' </summary>
    Dim Crow As Integer

    Private Sub BrLedBalance_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BrLedBalance_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so pressing Enter straight after Escape
            ' keeps the form open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves on like Tab, but for buttons and the grid.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is GridControl Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub BrLedBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - Panel1.Top - 60
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' The service proxy takes its URL from m_URL here, before any call goes through
        ' DbService1.
        DbService1.Url = m_URL
        ' The default period runs from the accounting start date in m_Sysc to today.
        MskDtf.Value = m_Sysc.AcStartDate
        MskDtt.Value = Date.Today
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCode, "")
        End If
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        ' Moving to BtnClose skips the lookup, so the form can be closed even while the code is
        ' unknown.
        If ActiveControl Is BtnClose Then Exit Sub
        LblAcnm.Text = ""
        ' A blank code is let through.
        If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
        ' GetAcmas fills the shared Acdata. An unknown code cancels validation, which keeps focus
        ' in the box and leaves the name label blank.
        AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
        If Acdata.AcExists = False Then
            e.Cancel = True
        Else
            ' BtnPrint_Click puts this label text into the printed page header.
            LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
        End If
    End Sub

    Private Sub Load_Details()
        Dim Ds As New DataSet
        Dim Dr As DataRow
        Dim Opb, Debit, Credit, Clb As Double
        ' The grid's columns and data source are cleared first, so the grid builds its columns
        ' from the new M_Dt instead of keeping the old ones.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        ' Validating lets a blank code through, so a blank code is stopped here before any service
        ' call.
        If Len(Trim(TxtCode.Text)) = 0 Then
            MsgBox("Enter the account")
            TxtCode.Focus()
            Exit Sub
        End If
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Branch", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Name", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Opening", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Debit", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Credit", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Balance", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        ' Both dates are sent as yyyy-MM-dd text. Only the first table of the returned DataSet is
        ' read, and each of its rows names a branch with its opb, debit, credit and balance.
        Ds = DbService1.Rpt_BranchLEDBal(m_Constring, Trim(TxtCode.Text), Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), "SERVICE_USER", "SERVICE_PASSWORD")
        ' The running totals add the values straight from rnull, not the TransformN results stored
        ' in the rows.
        For Each Dr In Ds.Tables(0).Rows
            Opb = Opb + rnull(Dr("opb"))
            Debit = Debit + rnull(Dr("debit"))
            Credit = Credit + rnull(Dr("credit"))
            ' Signed closing balances offset each other in the total. For example, a branch at 500
            ' and another at -200 give a total Balance of 300.
            Clb = Clb + rnull(Dr("balance"))
            ' Opening and closing balances are signed: below 0 is a credit balance.
            M_Dt.Rows.Add(RnullS(Dr("br_cod")), RnullS(Dr("br_nm")), Val(TransformN(rnull(Dr("opb")), 15, m_IDecpos, True, "")), Val(TransformN(rnull(Dr("debit")), 15, m_IDecpos, True, "")),
                          Val(TransformN(rnull(Dr("credit")), 15, m_IDecpos, True, "")), Val(TransformN(rnull(Dr("balance")), 15, m_IDecpos, True, "")), "")
        Next
        ' The Total row is the only row this method gives "*" in s_flg, and it has an empty
        ' Branch.
        M_Dt.Rows.Add("", "Total", Val(TransformN(Opb, 15, m_IDecpos, True, "")), Val(TransformN(Debit, 15, m_IDecpos, True, "")),
                      Val(TransformN(Credit, 15, m_IDecpos, True, "")), Val(TransformN(Clb, 15, m_IDecpos, True, "")), "*")
        ' Binding creates grid columns named after the M_Dt columns, and the block below looks
        ' them up by those names.
        GridControl1.DataSource = M_Dt
        ' Any error while styling the columns is swallowed, and the grid is then shown with its
        ' default formats.
        Try
            For Each Cnm As String In New String() {"Opening", "Debit", "Credit", "Balance"}
                GridView1.Columns(Cnm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Str puts a leading space before a positive number, so Trim is needed. For
                ' example, Str(2) is " 2" and the format becomes "N2", which shows two decimals.
                GridView1.Columns(Cnm).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns(Cnm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns(Cnm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Next
            GridView1.Columns("Name").Width = 200
            ' s_flg is used only by RowCellStyle, so it is hidden.
            GridView1.Columns("s_flg").Visible = False
        Catch ex As Exception
        End Try
        GridView1.Focus()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the report loads, so a second click cannot start another
        ' run.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' The header joins the firm name, the account label and the period, with the dates as
        ' dd/MM/yyyy.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Branchwise Balance of " & LblAcnm.Text & " from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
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

    ''' <summary>
    ''' Picking an entry starts the export at once. Picking the entry that is already selected
    ''' raises no change, so it does not export again.
    ''' </summary>
    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()
    End Sub

    ''' <summary>
    ''' Exports GridView1 in the format picked in CmbExport: XLSX, XLS, PDF, DOCX, HTML, CSV, RTF,
    ''' MHT or Text.
    ''' </summary>
    Private Sub ExportTo()
        Dim Stp As String
        ' The order of Ext must match both the CmbExport items and the Select Case below. Reorder
        ' all three together.
        Dim Ext() As String = {"xlsx", "xls", "PDF", "Docx", "HTML", "CSV", "RTF", "MHT", "TXT"}
        ' SelectedIndex is -1 when nothing is picked.
        If CmbExport.SelectedIndex < 0 Then Exit Sub
        SaveFileDialog1.FileName = "BRLEDBAL"
        ' The dialog adds DefaultExt only when the name the user types has no extension.
        SaveFileDialog1.DefaultExt = Ext(CmbExport.SelectedIndex)
        ' Cancelling the dialog writes nothing.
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
