Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Namespace allaNia
''' <summary>
''' Bank Pass Book (Reports): the entries of a bank account as the bank cleared them between two
''' dates, in the order of their clearing dates, from the cleared opening balance, with the
''' running balance.
''' </summary>
Public Class Passbook
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    ''' <summary>
    ''' Rebuilt by each Load_Details call and bound to the grid, so a refresh replaces the old rows
    ''' instead of adding to them.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Crow As Integer
    ''' <summary>
    ''' Cleared opening balance of the last run, reset to 0 before each service call so a missing
    ''' second table gives a zero start.
    ''' </summary>
    Dim Opb As Double

    Private Sub Passbook_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the window returns to maximized whenever it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Passbook_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default, so a stray Enter after Escape keeps the report
            ' open.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves on like Tab, but for buttons and the grid.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is GridControl Then Exit Sub
            ' Sends a Tab keystroke, which moves focus to the next control in tab order.
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Passbook_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The panel and grid are sized from the working area, leaving 20 pixels of width and 60
        ' pixels below the panel.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - Panel1.Top - 60
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' The URL must be set before the branch lookup below, which uses this service.
        DbService1.Url = m_URL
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
            ' A user tied to a branch gets a disabled box, not just a read-only one, so the branch
            ' cannot be changed at all.
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        End If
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

    ''' <summary>
    ''' An unknown branch cancels focus change without a message, and the cleared label shows that
    ''' the code was refused.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        ' A blank branch takes every branch.
        LblBc.Text = ""
        If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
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

    ''' <summary>
    ''' As with the branch, a bad code keeps focus silently and the cleared label is the only sign.
    ''' </summary>
    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        If ActiveControl Is BtnClose Then Exit Sub
        LblAcnm.Text = ""
        ' A blank code is let through.
        If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
        AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
        If Acdata.AcExists = False Then
            e.Cancel = True
        Else
            ' This label text also forms the print header's account name.
            LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
        End If
    End Sub

    ''' <summary>
    ''' Builds the pass book table: one opening row, one row per returned entry with a running
    ''' balance, then a closing row with totals. Example: opening 1000, a deposit of 500 and a
    ''' withdrawal of 200 give balances 1500 and 1300, and a closing row of 500, 200 and 1300.
    ''' </summary>
    Private Sub Load_Details()
        Dim Ds As New DataSet
        Dim Dr As DataRow
        Dim Bal, Tdep, Twdr As Double
        ' Clearing the columns lets the grid create them again from the new table, and on the
        ' blank-code exit the grid stays empty.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        If Len(Trim(TxtCode.Text)) = 0 Then
            MsgBox("Enter the bank account")
            TxtCode.Focus()
            Exit Sub
        End If
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("Cleared", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("VouNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("ChequeNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Deposit", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Withdrawal", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Balance", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        ' Dates go as yyyy-MM-dd text, and a blank branch box is passed as an empty string.
        Ds = DbService1.fvGetPASSBOOK(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), Trim(TxtCode.Text), "SERVICE_USER", "SERVICE_PASSWORD")
        ' The second table holds the balance cleared before the from-date.
        Opb = 0
        If Ds.Tables.Count > 1 Then
            ' Only the first row of the second table is read.
            If Ds.Tables(1).Rows.Count > 0 Then Opb = rnull(Ds.Tables(1).Rows(0)("opb"))
        End If
        Bal = Opb
        ' Displayed amounts go through TransformN and Val, while Bal keeps the value as computed,
        ' so each row's formatted amount does not feed the next row.
        M_Dt.Rows.Add(Format(MskDtf.Value, "dd/MM/yyyy"), "", "", "Opening Balance", "", 0, 0, Val(TransformN(Bal, 15, m_IDecpos, True, "")), "*")
        ' Rows are added in the order the service returns them, and the running balance follows
        ' that order.
        For Each Dr In Ds.Tables(0).Rows
            ' A debit in the books (le_tc "1") is a deposit at the bank, a credit a withdrawal.
            If RnullS(Dr("le_tc")) = "1" Then
                Bal = Bal + rnull(Dr("le_amt"))
                Tdep = Tdep + rnull(Dr("le_amt"))
            Else
                Bal = Bal - rnull(Dr("le_amt"))
                Twdr = Twdr + rnull(Dr("le_amt"))
            End If
            ' The first column holds the clearing date and the second the book date, and voucher
            ' type and number are joined by a space.
            M_Dt.Rows.Add(Format(Rnulld(Dr("le_cdt")), "dd/MM/yyyy"), Format(Rnulld(Dr("le_dt")), "dd/MM/yyyy"), RnullS(Dr("le_vtyp")) & " " & RnullS(Dr("le_vn")),
                          Proper(RnullS(Dr("particulars"))), RnullS(Dr("le_chn")),
                          IIf(RnullS(Dr("le_tc")) = "1", Val(TransformN(rnull(Dr("le_amt")), 15, m_IDecpos, True, "")), 0),
                          IIf(RnullS(Dr("le_tc")) = "1", 0, Val(TransformN(rnull(Dr("le_amt")), 15, m_IDecpos, True, ""))),
                          Val(TransformN(Bal, 15, m_IDecpos, True, "")), "")
        Next
        ' The closing row holds the period's deposit and withdrawal totals with the final balance,
        ' and it is dated with the to-date.
        M_Dt.Rows.Add(Format(MskDtt.Value, "dd/MM/yyyy"), "", "", "Closing Balance", "", Val(TransformN(Tdep, 15, m_IDecpos, True, "")), Val(TransformN(Twdr, 15, m_IDecpos, True, "")), Val(TransformN(Bal, 15, m_IDecpos, True, "")), "*")
        GridControl1.DataSource = M_Dt
        ' Column formatting is wrapped in Try so that a missing column does not stop the grid from
        ' showing.
        Try
            For Each Cnm As String In New String() {"Deposit", "Withdrawal", "Balance"}
                GridView1.Columns(Cnm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Example: m_IDecpos 2 gives the format string N2.
                GridView1.Columns(Cnm).DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns(Cnm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns(Cnm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Next
            GridView1.Columns("Particulars").Width = 220
            GridView1.Columns("s_flg").Visible = False
        Catch ex As Exception
        End Try
        ' Focus moves to the grid so the keyboard can scroll the results at once.
        GridView1.Focus()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the service call runs, so a second click cannot start
        ' another load.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' The header is built when printing starts, from the current label and date pickers, not
        ' from the values the grid was loaded with.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Pass Book of " & LblAcnm.Text & " from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        ' The preview shows the grid as it stands, with the row styling from RowCellStyle.
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Stores the focused row handle each time the grid's focus moves.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Styling errors are swallowed so that drawing goes on for the other cells.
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
    ''' Picking an item starts the export at once. Picking the same item again raises no event, so
    ''' it does not export again.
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
        ' The order of Ext must match the Case numbers below and the order of CmbExport's items.
        Dim Ext() As String = {"xlsx", "xls", "PDF", "Docx", "HTML", "CSV", "RTF", "MHT", "TXT"}
        ' SelectedIndex is -1 when nothing is chosen, which would fall outside Ext.
        If CmbExport.SelectedIndex < 0 Then Exit Sub
        SaveFileDialog1.FileName = "PASSBOOK"
        SaveFileDialog1.DefaultExt = Ext(CmbExport.SelectedIndex)
        ' A cancelled dialog ends the export without writing anything.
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
