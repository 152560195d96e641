Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Namespace allaNia
''' <summary>
''' Bank Reconciliation Report (Reports): the balance of a bank account as per the books on a
''' date, the cheques issued and not yet presented added, the cheques deposited and not yet
''' credited taken off, giving the balance as per the bank (the entries the cheque clearing
''' entry marked cleared by then).
''' </summary>
Public Class BRSNew
    ''' <summary>
    ''' Brdata and Acdata are filled in place by GetBrmas and GetAcmas. Each validation overwrites
    ''' them, so they always hold the last branch or account looked up.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' M_Dt is rebuilt on each Load_Details and then bound as the grid's data source. It also holds
    ''' the s_flg column that GridView1_RowCellStyle reads.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Crow holds the handle of the focused grid row and is updated by GridView1_FocusedRowChanged.
    ''' </summary>
    Dim Crow As Integer

    Private Sub BRSNew_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BRSNew_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so a second Enter or Esc does not close
            ' the form.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves on like Tab, but for buttons and the grid.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is GridControl Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub BRSNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form is sized to the primary screen's working area, and the panel and grid are then
        ' stretched to fit inside it.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - Panel1.Top - 60
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' The service URL has to be set here, before any GetBrmas, GetAcmas or GetBRS call goes
        ' through DbService1.
        DbService1.Url = m_URL
        MskDtt.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' With branch accounting a fixed m_BranchCode locks the branch box, as in the Day Book.
        If m_Sysc.BranchAccounting = True Then
            ' A ReadOnly box can still be focused and read but not typed in. Disabling it further
            ' down, for a user with a fixed branch, also takes it out of focus.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        End If
        ' When the box starts with a code, the branch name is looked up so the label is not left
        ' blank on opening.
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
        ' Validation is skipped while Close has focus, so a bad code never keeps the form open.
        If ActiveControl Is BtnClose Then Exit Sub
        ' A blank branch takes every branch.
        LblBc.Text = ""
        If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        ' An unknown branch cancels the move, so focus stays in the box until a valid or blank
        ' code is entered.
        If Brdata.BrExists = False Then
            e.Cancel = True
        Else
            LblBc.Text = Brdata.Brnm
        End If
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCode, "")
        End If
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        LblAcnm.Text = ""
        ' A blank code is let through.
        If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
        AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
        If Acdata.AcExists = False Then
            e.Cancel = True
        Else
            ' The label shows the account name followed by Acpl, and the print header reuses that
            ' label.
            LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
        End If
    End Sub

    Private Sub Load_Details()
        Dim Ds As New DataSet
        Dim Dr As DataRow
        Dim Bookbal, Bankbal, Tiss, Tdep As Double
        ' The old result is cleared first, so a blank account leaves an empty grid rather than the
        ' previous report.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        If Len(Trim(TxtCode.Text)) = 0 Then
            MsgBox("Enter the bank account")
            TxtCode.Focus()
            Exit Sub
        End If
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("ChequeNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("ChequeDate", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Amount", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Balance", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        ' The date goes to GetBRS as yyyy-MM-dd text, together with the trimmed branch and account
        ' codes.
        Ds = DbService1.GetBRS(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), Trim(TxtCode.Text))
        ' The second table holds the balances as per the books and as per the bank.
        If Ds.Tables.Count > 1 Then
            If Ds.Tables(1).Rows.Count > 0 Then
                ' Bookbal and Bankbal stay at 0 when the second table is missing or empty.
                Bookbal = rnull(Ds.Tables(1).Rows(0)("bookbal"))
                Bankbal = rnull(Ds.Tables(1).Rows(0)("bankbal"))
            End If
        End If
        ' Every figure goes through TransformN and back through Val. The stored Double is the
        ' value that formatted text reads as.
        M_Dt.Rows.Add("", "", "Balance as per Books", "", "", 0, Val(TransformN(Bookbal, 15, m_IDecpos, True, "")), "*")
        ' Credits in the books not yet presented at the bank are added back; debits not yet
        ' credited by the bank are taken off.
        M_Dt.Rows.Add("", "", "Add: Cheques issued but not presented", "", "", 0, 0, "*")
        ' DataTable.Select matches le_tc as text. Rows with '2' are read as issued cheques and
        ' summed from credit. Rows with '1' are read as deposits and summed from debit.
        For Each Dr In Ds.Tables(0).Select("le_tc = '2'")
            Tiss = Tiss + rnull(Dr("credit"))
            M_Dt.Rows.Add(Format(Rnulld(Dr("le_dt")), "dd/MM/yyyy"), RnullS(Dr("le_vtyp")) & " " & RnullS(Dr("le_vn")), Proper(RnullS(Dr("particulars"))),
                          RnullS(Dr("le_chn")), IIf(IsDBNull(Dr("le_chdt")), "", Format(Rnulld(Dr("le_chdt")), "dd/MM/yyyy")),
                          Val(TransformN(rnull(Dr("credit")), 15, m_IDecpos, True, "")), 0, "")
        Next
        ' The issued total Tiss is shown in the Balance column of this "Less" heading row.
        M_Dt.Rows.Add("", "", "Less: Cheques deposited but not cleared", "", "", 0, Val(TransformN(Tiss, 15, m_IDecpos, True, "")), "*")
        For Each Dr In Ds.Tables(0).Select("le_tc = '1'")
            Tdep = Tdep + rnull(Dr("debit"))
            M_Dt.Rows.Add(Format(Rnulld(Dr("le_dt")), "dd/MM/yyyy"), RnullS(Dr("le_vtyp")) & " " & RnullS(Dr("le_vn")), Proper(RnullS(Dr("particulars"))),
                          RnullS(Dr("le_chn")), IIf(IsDBNull(Dr("le_chdt")), "", Format(Rnulld(Dr("le_chdt")), "dd/MM/yyyy")),
                          Val(TransformN(rnull(Dr("debit")), 15, m_IDecpos, True, "")), 0, "")
        Next
        ' The deposit total Tdep goes on an unlabelled row after the deposit lines. Like the other
        ' summary rows it is flagged "*" and drawn highlighted.
        M_Dt.Rows.Add("", "", "", "", "", 0, Val(TransformN(Tdep, 15, m_IDecpos, True, "")), "*")
        ' The bank's figure is that of the cleared entries: the books' balance with the issued
        ' cheques added and the deposited ones taken off.
        M_Dt.Rows.Add("", "", "Balance as per Bank", "", "", 0, Val(TransformN(Bankbal, 15, m_IDecpos, True, "")), "*")
        ' The grid's columns were cleared above, so GridView1 builds them from M_Dt once it is
        ' bound. The formatting below must therefore come after this line.
        GridControl1.DataSource = M_Dt
        Try
            ' If a column name is not found, the Catch skips the rest of the formatting and the
            ' data still shows.
            For Each Cnm As String In New String() {"Amount", "Balance"}
                GridView1.Columns(Cnm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' For example, m_IDecpos = 2 gives the format string "N2", so 1234.5 is shown as
                ' 1,234.50.
                GridView1.Columns(Cnm).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns(Cnm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns(Cnm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Next
            GridView1.Columns("Particulars").Width = 250
            GridView1.Columns("s_flg").Visible = False
        Catch ex As Exception
        End Try
        GridView1.Focus()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the report loads, so a second click cannot start another
        ' load.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' The print header is made of the firm name, the account label and the report date, on two
        ' lines.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Bank Reconciliation of " & LblAcnm.Text & " as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        ' The margins are nearly zero and the paper is A4, which leaves the grid as much of the
        ' page as possible.
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' FocusedRowHandle is a row handle, not a position in M_Dt.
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
        ExportTo()
    End Sub

    ''' <summary>
    ''' Exports GridView1 in the format picked in CmbExport: XLSX, XLS, PDF, DOCX, HTML, CSV, RTF,
    ''' MHT or Text.
    ''' </summary>
    Private Sub ExportTo()
        Dim Stp As String
        ' Each entry in Ext lines up by index with both the items of CmbExport and the Select Case
        ' below. A change to one list must be matched in the other two.
        Dim Ext() As String = {"xlsx", "xls", "PDF", "Docx", "HTML", "CSV", "RTF", "MHT", "TXT"}
        ' SelectedIndex is -1 when nothing is picked, which would fall outside Ext.
        If CmbExport.SelectedIndex < 0 Then Exit Sub
        SaveFileDialog1.FileName = "BRS"
        SaveFileDialog1.DefaultExt = Ext(CmbExport.SelectedIndex)
        ' Cancelling the dialog exports nothing, and the selected format stays as it was.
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
