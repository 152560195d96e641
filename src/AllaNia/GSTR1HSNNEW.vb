Imports System.IO

Namespace allaNia
''' <summary>
''' GSTR1 HSN summary: the sales lines of the chosen period and branch summed per HSN code and
''' unit (fvGetRptGstR1HSNEW). All Tax, Zero Tax and Other Tax choose the lines as in GSTR1 B2B.
''' </summary>
Public Class GSTR1HSNNEW
    ''' <summary>
    ''' Load_Details resets Tadd, Tless, Slno and Tadj and then adds to them once per result row.
    ''' CmdExcel_Click writes them into the summary rows of the sheet. Tadd sums net, Tadj sums
    ''' taxable value, Tless sums cess, and Slno counts the rows. Tadj is not used as an adjustment
    ''' anywhere.
    ''' </summary>
    Dim Tadd As Double
    Dim Tless As Double
    Dim Slno As Double
    Dim Tadj As Double
    ''' <summary>
    ''' Holds the number of columns Load_Details builds. Both exports loop over that many grid
    ''' columns, so before the first Generate it is 0 and they copy no columns.
    ''' </summary>
    Dim Totcols As Integer
    ''' <summary>
    ''' Brdata is filled by BrdataFn.GetBrmas through Srv, both on load and when the branch box is
    ''' validated. Its BrExists and Brnm are read right after each lookup.
    ''' </summary>
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Both dates start at today, so a report made without changing them covers one day.
    ''' </summary>
    Public Sub Clearall()
        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 opens the branch search, which writes the chosen code into txtBc. Any error from
            ' the search is swallowed.
            If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty code passes without a lookup, and Load_Details then sends an empty branch
            ' code to the service.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, Srv)
            ' An unknown code cancels validation, so focus stays in the box and LblBc keeps the
            ' previous name.
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Scans rows from R downward, checking only the first three columns (HSN, Description, UQC).
    ''' It looks for a case-insensitive substring of Txtsrch and makes the first visible match the
    ''' current cell. With an empty Txtsrch, the first visible cell of row R matches. If nothing
    ''' matches, the selection is left as it was.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)
        Try
            Dim Found As Integer = 0
            For i As Integer = R To RptView.Rows.Count - 1
                For j As Integer = 0 To 2
                    If RnullS(RptView.Item(j, i).Value).ToString.ToUpper.Contains(Txtsrch.Text.ToUpper) And RptView.Item(j, i).Visible Then
                        RptView.Rows(i).Cells(j).Selected = True
                        Application.DoEvents()
                        RptView.CurrentCell = RptView.Rows(i).Cells(j)
                        Found = 1
                        ' Exit For leaves only the column loop, so Found is what stops the row
                        ' loop after a match.
                        Exit For
                    End If
                Next
                If Found = 1 Then Exit For
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GSTR1HSNNEW_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub GSTR1HSNNEW_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        PanelMain.Width = Me.Width - 35
        PanelMain.Height = Me.Height - 150
        ' PanelMain is centred horizontally and sits 15 pixels above the vertical centre. For
        ' example, a form height of 1000 gives a panel height of 850, and a Top of (1000 - 850) /
        ' 2 - 15 = 60.
        PanelMain.Top = (Me.Height - PanelMain.Height) / 2 - 15
        PanelMain.Left = (Me.Width - PanelMain.Width) / 2
        PanelBottom.Top = PanelMain.Bottom - (PanelBottom.Height + 65)
        RptView.Height = PanelMain.Height - PanelBottom.Height - 15
        RptView.Width = PanelMain.Width - 15
        PanelBottom.Width = PanelMain.Width - 15
        Clearall()
        ' With branch accounting, a fixed m_BranchCode locks the box and shows that branch's name,
        ' and a set m_UserBranch disables the box. Without it, txtBc just gets m_DefaultBranch and
        ' no lookup is made.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True : txtBc.Visible = True : lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True : txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, Srv)
                LblBc.Text = Brdata.Brnm : txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    ''' <summary>One grid row per HSN code and unit; the totals feed the Excel summary.</summary>
    Sub Load_Details()
        ' Every column is a String, so the grid and both exports carry the formatted text rather
        ' than numbers.
        Dim Dt As New DataTable
        Dim Sds As New DataSet
        ' Opt 0 is All Tax, 1 is Zero Tax and 2 is Other Tax. OptOth is tested last, so it decides
        ' if both options are checked.
        Dim Opt As Integer = 0
        Dt.Columns.Add(New DataColumn("HSN", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("DESCRIPTION", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("UQC", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("QTY", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("NET", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("TXBLE", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("IGST", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("CGST", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("SGST", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("CESS", GetType(System.String)))
        ' Must equal the number of columns added above, because the width, alignment and export
        ' loops all index up to Totcols - 1.
        Totcols = 10
        Tadd = 0 : Tless = 0 : Slno = 0 : Tadj = 0
        If Optzero.Checked Then Opt = 1
        If OptOth.Checked Then Opt = 2

        ' The grid is unbound before the call, so a failed call leaves it empty. The failure path
        ' also leaves the totals at zero and exits.
        RptView.DataSource = Nothing
        Try
            Srv.Url = m_URL
            Sds = Srv.fvGetRptGstR1HSNEW(m_Constring, Format(DtpFr.Value, "yyyy-MM-dd"), Format(DtpTo.Value, "yyyy-MM-dd"), Trim(txtBc.Text), Opt)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
            Exit Sub
        End Try
        For Each Dro As DataRow In Sds.Tables(0).Rows
            ' QTY goes in unformatted. Each amount is rounded to m_IDecpos places and then
            ' formatted to width 12: a net of 1234.567 with m_IDecpos 2 becomes 1234.57.
            Dt.Rows.Add(RnullS(Dro!hsn), RnullS(Dro!des), RnullS(Dro!uqc), Rnull(Dro!qty), TransformN(Math.Round(Rnull(Dro!net), m_IDecpos), 12, m_IDecpos, True), TransformN(Math.Round(Rnull(Dro!txble), m_IDecpos), 12, m_IDecpos, True), TransformN(Math.Round(Rnull(Dro!igst), m_IDecpos), 12, m_IDecpos, True), TransformN(Math.Round(Rnull(Dro!cgst), m_IDecpos), 12, m_IDecpos, True), TransformN(Math.Round(Rnull(Dro!sgst), m_IDecpos), 12, m_IDecpos, True), TransformN(Math.Round(Rnull(Dro!cess), m_IDecpos), 12, m_IDecpos, True))
            Slno += 1
            ' The totals add the unrounded values. Two rows of 10.004 each show as 10.00 in the
            ' grid, but Tadd becomes 20.008.
            Tadd += Rnull(Dro!net)
            Tadj += Rnull(Dro!txble)
            Tless += Rnull(Dro!cess)
        Next

        ' Captions and styles are set after binding, because binding is what creates the grid
        ' columns from Dt.
        RptView.DataSource = Dt
        RptView.EnableHeadersVisualStyles = False
        RptView.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        RptView.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        RptView.Columns("HSN").HeaderText = "HSN"
        RptView.Columns("DESCRIPTION").HeaderText = "Description"
        RptView.Columns("UQC").HeaderText = "UQC"
        RptView.Columns("QTY").HeaderText = "Total Quantity"
        RptView.Columns("NET").HeaderText = "Total Value"
        RptView.Columns("TXBLE").HeaderText = "Taxable Value"
        RptView.Columns("IGST").HeaderText = "Integrated Tax Amount"
        RptView.Columns("CGST").HeaderText = "Central Tax Amount"
        RptView.Columns("SGST").HeaderText = "State/UT Tax Amount"
        RptView.Columns("CESS").HeaderText = "Cess Amount"
        ' Only columns 3 to 9 (quantity through cess) get the 110-pixel width and right alignment.
        ' HSN, description and UQC keep the defaults.
        For Icol As Integer = 3 To Totcols - 1
            RptView.Columns(Icol).Width = 110
            RptView.Columns(Icol).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            RptView.Columns(Icol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Next
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        If DtpFr.Value.Date > DtpTo.Value.Date Then
            MsgBox("Date From is after Date To")
            DtpFr.Focus()
            Exit Sub
        End If
        ' The button stays disabled while Load_Details runs. Load_Details catches its own service
        ' error, so the button is always enabled again.
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub

    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The sheet gets the summary in rows 1 to 3, the headers in row 4 and the grid rows from row
    ''' 5. Summary columns 1, 5, 6 and 10 line up with the HSN, NET, TXBLE and CESS columns. On
    ''' error, Err.Description is shown. Only the reference is dropped, so Excel stays open for the
    ''' user.
    ''' </summary>
    Private Sub CmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExcel.Click
        Dim oXL As Microsoft.Office.Interop.Excel.Application
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        oXL = New Microsoft.Office.Interop.Excel.Application
        Try
            oWB = oXL.Workbooks.Add
            oSheet = oWB.Worksheets(1)
            ' Excel is made visible before any cell is written, so the user sees the sheet fill
            ' in.
            oXL.Visible = True
            With oSheet
                .Cells(1, 1).value = "Summary For HSN(12)"
                .Cells(2, 1).value = "No. of HSN"
                .Cells(2, 5).value = "Total Value"
                .Cells(2, 6).value = "Total Taxable Value"
                .Cells(2, 10).value = "Total Cess"
                .Cells(3, 1).value = Slno
                .Cells(3, 5).value = Tadd
                .Cells(3, 6).value = Tadj
                .Cells(3, 10).value = Tless
                For Icol As Integer = 0 To Totcols - 1
                    .Cells(4, Icol + 1).Value = RptView.Columns(Icol).HeaderText
                Next
                ' Grid row 0 goes to sheet row 5 and grid column 0 to sheet column 1. The cells
                ' receive the same formatted strings the grid shows.
                For Irow As Integer = 0 To RptView.RowCount - 1
                    For Icol As Integer = 0 To Totcols - 1
                        .Cells(Irow + 5, Icol + 1).value = RptView.Rows(Irow).Cells(Icol).Value
                    Next
                Next
                .Cells.Columns.AutoFit()
            End With
        Catch ex As Exception
            MsgBox(Err.Description)
        Finally
            oXL = Nothing
        End Try
    End Sub

    Private Sub BtnCsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCsv.Click
        ' The file is always hsn.csv in the program folder, and each export overwrites it.
        Dim FlNm As String = Application.StartupPath & "\hsn.csv"
        Dim Ln As String
        Dim Icol As Integer
        Try
            Using Sw As New StreamWriter(FlNm)
                Ln = ""
                For Icol = 0 To Totcols - 1
                    If Icol > 0 Then Ln &= ","
                    ' Every field is wrapped in double quotes, and the rows below double any quote
                    ' inside a value: a"b is written as "a""b".
                    Ln &= """" & RptView.Columns(Icol).HeaderText & """"
                Next
                Sw.WriteLine(Ln)
                For Each Rw As DataGridViewRow In RptView.Rows
                    ' The grid's blank new-row placeholder is not exported.
                    If Rw.IsNewRow Then Continue For
                    Ln = ""
                    For Icol = 0 To Totcols - 1
                        If Icol > 0 Then Ln &= ","
                        ' Values are trimmed, so any leading spaces in the formatted amounts do
                        ' not reach the file.
                        Ln &= """" & Trim(RnullS(Rw.Cells(Icol).Value)).Replace("""", """""") & """"
                    Next
                    Sw.WriteLine(Ln)
                Next
            End Using
            MsgBox("Saved to " & FlNm)
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Search(0)
    End Sub

    Private Sub BtnNextSrch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNextSrch.Click
        ' Find Next starts from the row after the current one, so a further match later in the
        ' current row is passed over. With no current row, it searches from the top.
        If RptView.CurrentRow Is Nothing Then Call Search(0) Else Call Search(RptView.CurrentRow.Index + 1)
    End Sub
End Class
End Namespace
