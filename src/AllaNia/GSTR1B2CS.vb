' Shows the B2CS summary rows for a date range, branch and state code in a grid, and exports them
' to Excel or CSV. The rows come from the web service call fvGetRptGstR1B2CS. Load_Details builds
' a six-column table and fills the grid from those rows. It also sets Totcols and adds up the
' taxable-value and cess totals in Tadj and Tless. The Excel and CSV exports read the grid
' together with Totcols and those totals, so Generate has to run before either export gives full
' output. The search buttons walk the grid cells, and the branch box is checked through GetBrmas
' on the shared Srv service.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System
Imports System.IO


Namespace allaNia
Public Class GSTR1B2CS

    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim Userdata As New ClassUser
    Dim UserdataFn As New ClassUserFn
    Dim Tadd As Double
    ''' <summary>
    ''' Running total of the raw sd_cess values from the last Load_Details; the Excel export writes
    ''' it as Total Cess.
    ''' </summary>
    Dim Tless As Double
    Dim Slno As Double
    ''' <summary>
    ''' Running total of the raw sd_amt values from the last Load_Details; the Excel export writes
    ''' it as Total Taxable Value.
    ''' </summary>
    Dim Tadj As Double
    ''' <summary>
    ''' Count of data columns in the grid table. Load_Details sets it to 6, and both exports use it
    ''' as their column limit.
    ''' </summary>
    Dim Totcols As Integer
    Dim Tcoi As Double
    Dim ListDt As New DataTable
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim BcString As String
    Dim Srv As New DBService.DBService

    Public Sub New()
        InitializeComponent()
        ' BtnCsv_Click has no Handles clause, so this line is what connects it to the button.
        AddHandler BtnCsv.Click, AddressOf BtnCsv_Click
    End Sub

    Public Sub Clearall()

        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today
    End Sub
    ''' <summary>
    ''' Scans from row R onward, left to right, and selects the first visible cell whose text
    ''' contains Txtsrch without regard to case. It stops at the first match and does not wrap back
    ''' to the top. An empty search text matches the first visible cell. Any exception is swallowed,
    ''' so a failed search just selects nothing.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)
        Try
            Dim RW As Integer
            Dim srch As Integer
            Dim Col As Integer
            srch = 0
            For RW = R To RptView.Rows.Count - 1
                For Col = 0 To RptView.Columns.Count - 1
                    If RnullS(RptView.Item(Col, RW).Value).ToString.ToUpper.Contains(Txtsrch.Text.ToUpper) And RptView.Item(Col, RW).Visible = True Then
                        RptView.Rows(RW).Cells(Col).Selected = True
                        Application.DoEvents()
                        RptView.CurrentCell = RptView.Rows(RW).Cells(Col)
                        srch = 1
                        Exit For
                    End If
                Next Col
                If srch = 1 Then Exit For
            Next RW
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills Ctl with the names of files in the Reports folder that match the pattern Fl, with the
    ''' folder prefix removed. For example, with StartupPath C:\App, the file C:\App\Reports\a.rpt
    ''' gives dloc 15 and Slen 20, so Mid takes 5 characters from position 16 and adds a.rpt.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim FileList = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim Frmfile As String
        Dim dloc As Integer
        Dim Slen As Integer
        Ctl.Items.Clear()
        For Each Frmfile In FileList
            If IO.File.Exists(Frmfile) Then
                Slen = Len(Frmfile)
                dloc = Len(Application.StartupPath & "\Reports" & "\")
                Ctl.Items.Add(Mid$(Frmfile, dloc + 1, Slen - dloc))
            End If
        Next
    End Sub
    Private Sub SalesCashReg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Salesmanwise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to the screen's working area, then places the panel and grid inside it
        ' using fixed pixel margins.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Me.PanelMain.Width = Me.Width - 35
        Me.PanelMain.Height = Me.Height - 150
        Me.PanelMain.Top = (Me.Height - Me.PanelMain.Height) / 2 - 15
        Me.PanelMain.Left = (Me.Width - Me.PanelMain.Width) / 2
        Me.PanelBottom.Top = Me.PanelMain.Bottom - (Me.PanelBottom.Height + 65)
        Me.RptView.Height = Me.PanelMain.Height - (Me.PanelBottom.Height) - 15
        Me.RptView.Width = Me.PanelMain.Width - 15
        Me.PanelBottom.Width = Me.PanelMain.Width - 15
        Clearall()
        ' Default state code that is sent to the service as the state filter.
        CmbState.Text = "32"
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A logged-in branch code locks the box to that branch and shows the branch name. The
            ' URL must be set first because GetBrmas goes through Srv.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                Srv.Url = m_URL
                BrdataFn.GetBrmas(txtBc.Text, Brdata, Srv)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then

                txtBc.Enabled = False
            End If
        Else
            ' Without branch accounting the branch controls stay hidden and the default branch is
            ' used as the filter.
            txtBc.Text = m_DefaultBranch
        End If

        Srv.Url = m_URL
    End Sub
    Public Sub Load_Details()
        Dim rg As New DataTable
        Dim dtrptmain As New DataTable
        Dim Sds As New DataSet
        Totcols = 0
        Dim I As Integer = 0
        Dim sql As String = ""
        Dim Strword As String = ""
        Dim Count As String = ""
        dtrptmain = New DataTable
        dtrptmain.Clear()

        rg = New DataTable
        rg.Clear()

        dtrptmain.Columns.Add(New DataColumn("typ", GetType(String)))
        dtrptmain.Columns.Add(New DataColumn("place", GetType(String)))
        dtrptmain.Columns.Add(New DataColumn("RATE", GetType(String)))
        dtrptmain.Columns.Add(New DataColumn("txble", GetType(String)))
        dtrptmain.Columns.Add(New DataColumn("cess", GetType(String)))
        dtrptmain.Columns.Add(New DataColumn("egstn", GetType(String)))
        'with cess
        Totcols = 6
        Tadd = 0
        Tless = 0
        Slno = 0
        Tcoi = 0
        Tadj = 0
        Dim prv As String = 0
        Dim Vtyp1 As String = ""
        Dim Vtyp2 As String = ""
        Dim First As Boolean = False

        rg = New DataTable
        rg.Clear()
        RptView.DataSource = Nothing
        Srv.Url = m_URL

        ' Dates are sent as yyyy/MM/dd, and the branch and state text are trimmed. Only the first
        ' table of the returned DataSet is read.
        Sds = Srv.fvGetRptGstR1B2CS(m_Constring, Format(DtpFr.Value, "yyyy/MM/dd"), Format(DtpTo.Value, "yyyy/MM/dd"), Trim(txtBc.Text), Trim(CmbState.Text))

        rg = Sds.Tables(0)

        For Each drow As DataRow In rg.Rows

            ' Rate is rounded to 2 places. The amounts are rounded to m_IDecpos places and then
            ' passed through TransformN with width 12 before they are stored.
            dtrptmain.Rows.Add(RnullS(drow("sh_typ")), RnullS(drow("sh_place")), Math.Round(rnull(drow("sd_stper")), 2), TransformN(Math.Round(rnull(drow("sd_amt")), m_IDecpos), 12, m_IDecpos), TransformN(Math.Round(rnull(drow("sd_cess")), m_IDecpos), 12, m_IDecpos), RnullS(drow("ecomgstn")))

            ' The totals add the unrounded values, so they can differ from the sum of the shown
            ' cells. For example, two rows of 1.004 with m_IDecpos 2 show 1.00 each but give a
            ' total of 2.008.
            Tless = Tless + rnull(drow("sd_cess"))
            Tadj = Tadj + rnull(drow("sd_amt"))

        Next
        RptView.DataSource = dtrptmain
        RptView.EnableHeadersVisualStyles = False

        RptView.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        RptView.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        ' Column names here must match the ones added to dtrptmain above, or the lookup fails.
        RptView.Columns("place").Width = 110
        RptView.Columns("place").HeaderText = "Place Of Supply"


        RptView.Columns("typ").Width = 110
        RptView.Columns("typ").HeaderText = "Type"

        RptView.Columns("egstn").Width = 110
        RptView.Columns("egstn").HeaderText = "E-Commerce GSTIN"


        RptView.Columns("RATE").Width = 110
        RptView.Columns("RATE").HeaderText = "Rate"

        RptView.Columns("RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("RATE").DefaultCellStyle.Format = "N2"

        RptView.Columns("txble").Width = 110
        RptView.Columns("txble").HeaderText = "Taxable Value"
        RptView.Columns("txble").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("txble").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        ' Builds the format string from the decimal setting. For example, Str(2) gives " 2", Trim
        ' removes the space, and the result is "N2".
        RptView.Columns("txble").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))

        RptView.Columns("cess").Width = 110
        RptView.Columns("cess").HeaderText = "Cess Amount"

        RptView.Columns("cess").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("cess").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("cess").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))


    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnGenerate.Click

        Dim dt As New DataTable
        Dim filString As New StringWriter()
        ' The button stays disabled while the report loads so it cannot be clicked again mid-load.
        BtnGenerate.Enabled = False
        Call Load_Details()
        BtnGenerate.Enabled = True


    End Sub


    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnexit.Click
        Me.Dispose()
    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExcel.Click

        ' Starts a visible Excel instance and writes into the first sheet of a new workbook. Excel
        ' is left open for the user afterward.
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlSheet1 As Microsoft.Office.Interop.Excel.Worksheet
        Try
            xlBook = xlApp.Workbooks.Add()
            xlSheet1 = xlBook.Worksheets(1)
            xlApp.Visible = True
            Dim I As Integer
            Dim j As Integer
            Dim icol As Short
            Dim irow As Short

            ' Here icol holds the last grid row index and irow holds the column count.
            icol = RptView.RowCount - 1
            irow = Totcols
            With xlSheet1
                .Cells.Select()
                .Cells.Delete()

                ' Layout: the title is in row 1, the total headings and values are in columns C
                ' and D of rows 2 and 3, the grid headers are in row 4, and the data starts at row
                ' 5.
                .Cells(1, 1).value = "Summary for B2CS(7)"

                .Cells(2, 3).value = "Total Taxable Value"
                .Cells(2, 4).value = "Total Cess"

                .Cells(3, 3).value = Tadj
                .Cells(3, 4).value = Tless
                ' The loop runs to Totcols inclusive but skips index Totcols, so only columns 0 to
                ' 5 are written.
                For I = 0 To irow
                    If Not I = Totcols Then
                        .Cells(4, I + 1).Value = RptView.Columns(I).HeaderText
                    End If
                Next
                For I = 0 To icol
                    For j = 0 To irow
                        If Not j = Totcols Then
                            .Cells(I + 5, j + 1).value = RptView.Rows(I).Cells(j).Value
                        End If
                    Next

                    ' A row is shown in bold when its last data column, the E-Commerce GSTIN
                    ' column, holds "*".
                    If RnullS(RptView.Rows(I).Cells(Totcols - 1).Value) = "*" Then .Rows(I + 5).Font.FontStyle = "Bold"
                Next
                .Rows("1:1").Font.FontStyle = "Bold"
                .Rows("1:1").Font.Size = 10
                ' A range such as "2:1" covers rows 1 to 2, so these lines together bold rows 1
                ' through 4.
                .Rows("2:1").Font.FontStyle = "Bold"
                .Rows("2:1").Font.Size = 10
                .Rows("3:1").Font.FontStyle = "Bold"
                .Rows("3:1").Font.Size = 10
                .Rows("4:1").Font.FontStyle = "Bold"
                .Rows("4:1").Font.Size = 10

                .Cells.Columns.AutoFit()
                .Cells.Select()
                .Cells.EntireColumn.AutoFit()
                .Cells(1, 1).Select()
            End With
        Catch ex As Exception
            MsgBox(Err.Description)
        Finally
            ' Only the reference is dropped here; the workbook stays open in Excel.
            xlApp = Nothing
        End Try


    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Call Search(0)
    End Sub

    Private Sub BtnNextSrch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNextSrch.Click
        ' Continues from the row after the current one, or from the top when no row is current.
        If RptView.CurrentRow Is Nothing Then Call Search(0) Else Call Search(RptView.CurrentRow.Index + 1)
    End Sub
    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 calls m_SrchBranch with the branch text box.
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try

            ' An empty branch code is accepted, so the report is not filtered by branch.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, Srv)
            ' An unknown branch cancels validation, so focus stays in the box. A lookup that
            ' throws is swallowed instead, which lets focus leave.
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnCsv_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Writes to b2cs.csv in the application folder and overwrites any earlier file.
        Dim FlNm As String = Application.StartupPath & "\b2cs.csv"
        Dim Ln As String
        Dim Icol As Integer
        Try
            Using Sw As New StreamWriter(FlNm)
                Ln = ""
                For Icol = 0 To Totcols - 1
                    If Icol > 0 Then Ln &= ","
                    Ln &= """" & RptView.Columns(Icol).HeaderText & """"
                Next
                Sw.WriteLine(Ln)
                For Each Rw As DataGridViewRow In RptView.Rows
                    ' Skips the grid's placeholder row for new entries.
                    If Rw.IsNewRow Then Continue For
                    Ln = ""
                    For Icol = 0 To Totcols - 1
                        If Icol > 0 Then Ln &= ","
                        ' Every field is quoted and inner quotes are doubled, so 5"A is written as
                        ' "5""A". Header texts are quoted without doubling.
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
End Class
End Namespace
