' Builds a B2B sales listing for a date range, an optional branch and an optional recipient GSTIN,
' shows it in a grid and exports it to Excel or CSV. Generate stores the branch code and calls
' Load_Details. Load_Details fills a twelve-column table from the sales query and, when the
' pre-return box is ticked, from a second query, and adds up invoice count and totals in form
' fields as it goes. The Excel export reads those totals and the grid, so it shows the last
' Generate run, while the CSV export reads only the grid. The search buttons scan grid text, and
' the firm combo sets m_unit, which the second query receives.
Imports Microsoft.Office.Interop
Imports System.IO

Namespace allaNia
Public Class GSTR1B2B
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim Userdata As New ClassUser
    Dim UserdataFn As New ClassUserFn
    Dim BilldataFn As New ClassBillingFn
    ''' <summary>
    ''' Running totals reset and filled by Load_Details and written to the Excel summary: Tadd adds
    ''' invoice net once per invoice, Tless adds cess and Tadj adds taxable amount over every detail
    ''' row.
    ''' </summary>
    Dim Tadd As Double
    Dim Tless As Double
    ''' <summary>
    ''' Counts invoices, not rows, because it rises only when a row's invoice number differs from
    ''' the row before it.
    ''' </summary>
    Dim Slno As Double
    Dim Tadj As Double
    ''' <summary>
    ''' Number of columns Load_Details builds (12); both exports use it as their column bound, so it
    ''' must change whenever a column is added or removed there.
    ''' </summary>
    Dim Totcols As Integer
    Dim Tcoi As Double
    Dim ListDt As New DataTable
    ''' <summary>
    ''' Branch code taken when Generate is clicked; the pre-return query reads this copy rather than
    ''' the text box.
    ''' </summary>
    Dim BcString As String
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private Srv As New DBService.DBService

    Public Sub New()
        InitializeComponent()
        ' BtnCsv_Click has no Handles clause, so this line is what connects it to the CSV button.
        AddHandler BtnCsv.Click, AddressOf BtnCsv_Click
    End Sub

    Public Sub Clearall()
        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 opens the branch lookup and passes it this text box.
            If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank code passes validation with no lookup.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, Srv)
            ' An unknown code cancels validation, which keeps focus in the box until the user
            ' enters a valid code or clears it.
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Scans rows from index R downward, checking columns 0 to 6 in order for a case-insensitive
    ''' substring of Txtsrch, and stops at the first visible matching cell. An empty search text
    ''' matches the first visible cell of row R. Any error ends the search without a message.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)
        Try
            Dim Found As Integer
            Found = 0
            For i As Integer = R To RptView.Rows.Count - 1
                For j As Integer = 0 To 6
                    If RnullS(RptView.Item(j, i).Value).ToString.ToUpper.Contains(Txtsrch.Text.ToUpper) And RptView.Item(j, i).Visible Then
                        RptView.Rows(i).Cells(j).Selected = True
                        Application.DoEvents()
                        ' Making the match the current cell scrolls the grid to it, and
                        ' BtnNextSrch later resumes from the row after this one, so further
                        ' matches in the same row are passed over.
                        RptView.CurrentCell = RptView.Rows(i).Cells(j)
                        Found = 1
                        Exit For
                    End If
                Next
                If Found = 1 Then Exit For
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the combo with file names matching pattern Fl in the Reports folder, with the folder
    ''' prefix cut off. If StartupPath is C:\App, the prefix C:\App\Reports\ is 15 characters, and
    ''' C:\App\Reports\a.rpt (20 characters) gives Mid from 16 for 5 characters, which is a.rpt.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim FlNm, SubStr As String
        Dim TotLen, StpLen As Integer
        Dim FilesName() As String
        FilesName = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each FlNm In FilesName
            If File.Exists(FlNm) Then
                TotLen = Len(FlNm)
                StpLen = Len(Application.StartupPath & "\Reports\")
                SubStr = Mid(FlNm, StpLen + 1, (TotLen - StpLen))
                Ctl.Items.Add(SubStr)     'add newFile
            End If
        Next
    End Sub
    Private Sub SalesCashReg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Salesmanwise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        PanelMain.Width = Me.Width - 35
        PanelMain.Height = Me.Height - 150
        ' The panel is 150 pixels shorter than the form, so Top works out to 150 / 2 - 15 = 60.
        ' Left is 35 / 2 = 17.5, which becomes 18 when stored as an integer.
        PanelMain.Top = (Me.Height - PanelMain.Height) / 2 - 15
        PanelMain.Left = (Me.Width - PanelMain.Width) / 2
        PanelBottom.Top = PanelMain.Bottom - (PanelBottom.Height + 65)
        RptView.Height = PanelMain.Height - PanelBottom.Height - 15
        RptView.Width = PanelMain.Width - 15
        PanelBottom.Width = PanelMain.Width - 15
        Clearall()
        ' Branch controls appear only under branch accounting. Otherwise the default branch goes
        ' into the hidden box, so the query still receives a code.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True : txtBc.Visible = True : lblbr.Visible = True
            ' (Len = 0) = False means the login branch is not blank. In that case the code is
            ' filled in, made read-only and its name loaded.
            If Len(Trim(m_BranchCode)) = 0 = False Then
                txtBc.ReadOnly = True : txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, Srv)
                LblBc.Text = Brdata.Brnm : txtBc.TabStop = False
            End If
            ' A non-blank user branch disables the box completely.
            If Len(Trim(m_UserBranch)) = 0 = False Then txtBc.Enabled = False
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    Private Sub CmbFirm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFirm.LostFocus
        ' Takes the single character at position 52 of the combo text. Val turns it into a number,
        ' giving 0 when it is not a digit or the text is shorter than that.
        m_unit = Val(Mid(CmbFirm.Text, 52, 1))
    End Sub
    Private Sub CmbFirm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbFirm.SelectedIndexChanged
        m_unit = Val(Mid(CmbFirm.Text, 52, 1))
    End Sub
    ''' <summary>
    ''' Rebuilds the grid source from scratch on every call. Both query loops share the same filters
    ''' and the same invoice-change test, and rows keep the order the queries return them in.
    ''' </summary>
    Sub Load_Details()
        Dim Dt, Dt1, Dt_Pos As New DataTable
        Dim PreRcpNo As String
        Dim pone As Integer
        Dim total As String
        Dim PreBillNo As String
        Dim tmp1 As String

        Totcols = 0
        Dim trw As Integer = 0
        Dim StrTxt As String = ""
        Dim SubStr As String = ""
        Dim fidate As Date
        Dim tidate As Date
        Dim Trow As DataRow
        Dim sino As Integer
        Dim dtsale As New DataTable
        Dim dt1sale As New DataTable

        Dt.Clear()
        Dt_Pos.Clear()
        Dt.Columns.Add(New DataColumn("GSTIN", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("NAME", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("billno", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("bdate", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("NET", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("place", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("rcm", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("typ", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("egstn", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("RATE", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("txble", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("cess", GetType(System.String)))
        Totcols = 12

        Dim i As Integer
        Tadd = 0
        Tless = 0
        Slno = 0
        Tcoi = 0
        Tadj = 0
        Dim shno As String = "", shnochk As String = ""
        Dim Pret As Boolean = False


        dtsale.Clear()
        RptView.DataSource = Nothing
        ' The sales query takes the date pickers' display text and the live branch box.
        Csrdatafn.GetRptGstR1B2B(Trim(DtpFr.Text), Trim(DtpTo.Text), Trim(txtBc.Text), dtsale)
        For Each Dro As DataRow In dtsale.Rows
            ' With Optzero ticked only zero-rate rows are kept; with OptOth ticked only non-zero
            ' rows are kept; otherwise every row passes. The empty branches are the rows that get
            ' skipped.
            If Optzero.Checked = True And Rnull(Dro!sd_stper) <> 0 Then
            ElseIf OptOth.Checked = True And Rnull(Dro!sd_stper) = 0 Then
            Else
                ' A non-blank GSTIN filter keeps only rows whose trimmed customer TIN equals it
                ' exactly.
                If Len(Trim(TxtGstin.Text)) <> 0 Then
                    If Not Trim(RnullS(Dro!CU_TIN)) = Trim(TxtGstin.Text) Then
                        Continue For
                    End If
                End If

                ' For rows A, A, B, Slno becomes 2 and Tadd gets A's net and B's net once each,
                ' while Tadj and Tless add all three rows. This only works if each invoice's rows
                ' come together. shno is not reset before the second loop, so a pre-return row
                ' with the same number as the last sales row is not counted again.
                If Not shno = Trim(RnullS(Dro!sh_no)) Then
                    Slno += 1
                    Tadd += Rnull(Dro!sh_net)
                End If
                ' Values go in as text: the date as dd-MMM-yy, the rate rounded to 2 places, and
                ' the amounts rounded to m_IDecpos before formatting.
                Dt.Rows.Add(RnullS(Dro!CU_TIN), RnullS(Dro!CU_NM), RnullS(Dro!SH_NO), Format(Dro!SH_DT, "dd-MMM-yy"), TransformN(Rnull(Dro!sh_net), 12, m_IDecpos), RnullS(Dro!sh_place), RnullS(Dro!sh_revch), RnullS(Dro!sh_typ), RnullS(Dro!ecomgstn), Math.Round(Rnull(Dro!sd_stper), 2), TransformN(Math.Round(Rnull(Dro!sd_amt), m_IDecpos), 12, m_IDecpos, True), TransformN(Math.Round(Rnull(Dro!sd_cess), m_IDecpos), 12, m_IDecpos, True))

                Tless += Rnull(Dro!sd_cess)
                Tadj += Rnull(Dro!sd_amt)
                shno = Trim(RnullS(Dro!sh_no))
            End If
        Next
        ' Pre-return rows are added to the same table and totals, using BcString and m_unit
        ' instead of the text box.
        If Chkpret.Checked = True Then
            Csrdatafn.GetRptGstR1PRETB2B(Trim(DtpFr.Text), Trim(DtpTo.Text), BcString, m_unit, dtsale)
            For Each Dro As DataRow In dtsale.Rows
                If Optzero.Checked = True And Rnull(Dro!sd_stper) <> 0 Then
                ElseIf OptOth.Checked = True And Rnull(Dro!sd_stper) = 0 Then
                Else
                    If Len(Trim(TxtGstin.Text)) <> 0 Then
                        If Not Trim(RnullS(Dro!CU_TIN)) = Trim(TxtGstin.Text) Then
                            Continue For
                        End If
                    End If

                    If Not shno = Trim(RnullS(Dro!sh_no)) Then
                        Slno += 1
                        Tadd += Rnull(Dro!sh_net)
                    End If
                    Dt.Rows.Add(RnullS(Dro!CU_TIN), RnullS(Dro!CU_NM), RnullS(Dro!SH_NO), Format(Dro!SH_DT, "dd-MMM-yy"), TransformN(Rnull(Dro!sh_net), 12, m_IDecpos), RnullS(Dro!sh_place), RnullS(Dro!sh_revch), RnullS(Dro!sh_typ), RnullS(Dro!ecomgstn), Math.Round(Rnull(Dro!sd_stper), 2), TransformN(Math.Round(Rnull(Dro!sd_amt), m_IDecpos), 12, m_IDecpos, True), TransformN(Math.Round(Rnull(Dro!sd_cess), m_IDecpos), 12, m_IDecpos, True))

                    Tless += Rnull(Dro!sd_cess)
                    Tadj += Rnull(Dro!sd_amt)
                    shno = Trim(RnullS(Dro!sh_no))
                End If
            Next
        End If



        RptView.DataSource = Dt
        ' Custom header colours only show when header visual styles are turned off.
        RptView.EnableHeadersVisualStyles = False
        RptView.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        RptView.ColumnHeadersDefaultCellStyle.ForeColor = Color.White


        RptView.Columns("GSTIN").Width = 110
        RptView.Columns("GSTIN").HeaderText = "GSTIN/UIN of Recipient"

        RptView.Columns("billno").Width = 110
        RptView.Columns("billno").HeaderText = "Invoice Number"

        RptView.Columns("bdate").Width = 110
        RptView.Columns("bdate").HeaderText = "Invoice date"

        RptView.Columns("NET").Width = 110
        RptView.Columns("NET").HeaderText = "Invoice Value"
        RptView.Columns("NET").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("NET").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        ' The format string is built from m_IDecpos, so a value of 2 gives N2. Str adds a leading
        ' space, which Trim removes.
        RptView.Columns("NET").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

        RptView.Columns("NAME").HeaderText = "Receiver Name"
        RptView.Columns("NAME").Width = 110

        RptView.Columns("place").Width = 110
        RptView.Columns("place").HeaderText = "Place Of Supply"

        RptView.Columns("rcm").Width = 110
        RptView.Columns("rcm").HeaderText = "Reverse Charge"

        RptView.Columns("NET").Width = 110
        RptView.Columns("NET").HeaderText = "Invoice Value"

        RptView.Columns("typ").Width = 110
        RptView.Columns("typ").HeaderText = "Invoice Type"

        RptView.Columns("egstn").Width = 110
        RptView.Columns("egstn").HeaderText = "E-Commerce GSTIN"

        RptView.Columns("RATE").Width = 110
        RptView.Columns("RATE").HeaderText = "Rate"
        RptView.Columns("RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("RATE").DefaultCellStyle.Format = "N2"

        RptView.Columns("NET").Width = 110
        RptView.Columns("NET").HeaderText = "Invoice Value"

        RptView.Columns("txble").Width = 110
        RptView.Columns("txble").HeaderText = "Taxable Value"
        RptView.Columns("txble").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("txble").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("txble").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

        RptView.Columns("cess").Width = 110
        RptView.Columns("cess").HeaderText = "Cess Amount"
        RptView.Columns("cess").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("cess").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("cess").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

    End Sub
    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        Dim Bc As Integer
        Dim builder As New System.IO.StringWriter
        Dim dt As New DataTable

        dt.Clear()
        dt.Columns.Add(New DataColumn("BRCOD", GetType(System.String)))
        Bc = 0

        ' BcString must be set before Load_Details, because the pre-return query reads it.
        BcString = txtBc.Text
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub
    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnexit.Click
        ' Disposing closes the form.
        Me.Dispose()
    End Sub
    Private Sub Label26_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Sheet layout: row 1 is the title, row 2 holds the summary labels, row 3 holds the totals
    ''' from the last load, row 4 holds the grid headers, and grid rows start at row 5.
    ''' </summary>
    Private Sub CmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExcel.Click
        Dim oXL As Excel.Application
        Dim oWB As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim Irowcount As Short
        Dim Roll As Integer
        Dim Icolcount As Integer
        Dim j As Short
        oXL = New Excel.Application
        Try
            oWB = oXL.Workbooks.Add
            oSheet = oWB.Worksheets(1)
            ' Excel is made visible before it is filled, so the user watches the sheet build and
            ' keeps it afterwards.
            oXL.Visible = True

            ' This is the index of the last grid row.
            Irowcount = RptView.RowCount - 1
            j = Totcols

            With oSheet
                .Cells.Select()
                .Cells.Delete()
                .Cells(1, 1).value = "Summary for B2B(4)"
                .Cells(2, 1).value = "No. of Receipients"
                .Cells(2, 2).value = "No. of Invoices"
                .Cells(2, 4).value = "Total Invoice Value"
                .Cells(2, 10).value = "Total Taxable Value"
                .Cells(2, 11).value = "Total Cess"
                .Cells(3, 2).value = Slno
                .Cells(3, 4).value = Tadd
                .Cells(3, 10).value = Tadj
                .Cells(3, 11).value = Tless



                ' The loop runs to Totcols but skips that index, so grid columns 0 to 11 go to
                ' sheet columns 1 to 12.
                For Icolcount = 0 To j
                    If Not Icolcount = Totcols Then
                        .Cells(4, Icolcount + 1).Value = RptView.Columns(Icolcount).HeaderText
                    End If
                Next

                For Icolcount = 0 To Irowcount
                    For Roll = 0 To j
                        If Not Roll = Totcols Then
                            .Cells(Icolcount + 5, Roll + 1).value = RptView.Rows(Icolcount).Cells(Roll).Value
                        End If
                    Next
                    ' Any row whose value in column Totcols - 1 is "*" is bolded.
                    If RnullS(RptView.Rows(Icolcount).Cells(Totcols - 1).Value) = "*" Then
                        .Rows(Icolcount + 5).Font.FontStyle = "Bold"
                    End If
                Next

                .Rows("1:1").Font.FontStyle = "Bold"
                .Rows("1:1").Font.Size = 10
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
            ' Only the reference is dropped; Excel stays open with the workbook for the user.
            oXL = Nothing
        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Search(0)
    End Sub
    Private Sub BtnNextSrch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNextSrch.Click
        ' With no current row the search starts at the top.
        If RptView.CurrentRow Is Nothing Then Call Search(0) Else Call Search(RptView.CurrentRow.Index + 1)
    End Sub
    Private Sub RptView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RptView.CellContentClick

    End Sub

    Private Sub RptView_KeyDown(sender As Object, e As KeyEventArgs) Handles RptView.KeyDown

    End Sub
    ''' <summary>
    ''' Writes the grid to b2b.csv in the startup folder, replacing any earlier file. The header
    ''' line comes first, then one line per data row, with the grid's new-row placeholder skipped.
    ''' </summary>
    Private Sub BtnCsv_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FlNm As String = Application.StartupPath & "\b2b.csv"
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
                    If Rw.IsNewRow Then Continue For
                    Ln = ""
                    For Icol = 0 To Totcols - 1
                        If Icol > 0 Then Ln &= ","
                        ' Each value is trimmed, wrapped in quotes and any embedded quote doubled,
                        ' so He said "x" is written as "He said ""x""".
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
