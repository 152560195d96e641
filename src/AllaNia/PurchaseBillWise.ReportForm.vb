' A Windows Forms screen that lists purchased products for a date range, optionally narrowed by
' supplier code and branch, in a grid, and prints the same range through a Crystal Reports
' template. Generate runs Load_Details, which fills m_Dt from the data layer, binds it to RptView,
' formats the columns and then calls Calc_Total to highlight rows flagged "*". The search buttons
' scan the grid from a chosen row for the text in Txtsrch. On load the form sizes itself to the
' screen, points the web service at m_URL, sets up the branch box and fills the template list from
' the Reports folder. The supplier code is checked when focus leaves its box.
Namespace allaNia
Public Class PurchaseBillWise
    Dim Csrdata As New ClassPurchaseBillwise
    ''' <summary>
    ''' Fills both the grid table and the print table, each time from the same date, supplier and
    ''' branch filters.
    ''' </summary>
    Dim Csrdatafn As New ClassPurchaseBillwisefn
    Dim Supdata As New ClassAcmas
    ''' <summary>
    ''' Fills Supdata with the account found for the typed supplier code during validation.
    ''' </summary>
    Dim SupdataFn As New ClassAcmasFn
    Dim Brdata As New ClassBrmas
    ''' <summary>
    ''' Fills Brdata so the fixed branch's name can be shown at load.
    ''' </summary>
    Dim Brdatafn As New ClassBrmasFn
    Dim m_Dt As New DataTable
    Dim Tamt, Tdis, Ttax, Tadd, Tless, Slno, Tadj, Tcoi As Double

    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        ' The button stays disabled while the query and the column formatting run, and is
        ' re-enabled once Load_Details returns.
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PurchaseBillWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub PurchaseBillWise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' vbDefaultButton2 makes No the default, so pressing Enter at the prompt keeps the
            ' form open.
            If MsgBox("Do You Want to Exit", vbDefaultButton2 + vbQuestion + vbYesNo) = vbYes Then
                Me.Close()
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter acts as Tab between the filter boxes, but not on buttons, where Enter clicks
            ' them, or on the grid, where RptView_KeyDown handles it.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F11 Then
            Shell("Calc.exe", AppWinStyle.MinimizedFocus)
        End If
    End Sub

    ''' <summary>
    ''' Fills the combo with the bare file names of the files in the startup Reports folder that
    ''' match the pattern Fl, replacing any earlier items.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As System.Windows.Forms.ComboBox, ByVal Fl As String)
        Dim Sfiles() As String = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        Dim fi As String
        Dim intlen As Integer
        Dim RptDir As Integer
        For Each fi In Sfiles
            If System.IO.File.Exists(fi) Then
                intlen = Len(fi)
                ' RptDir is the folder path length including its trailing backslash, so Mid keeps
                ' only the file name: with folder "C:\App\Reports\" (15 characters), a
                ' 36-character path gives Mid(fi, 16, 21).
                RptDir = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(fi, RptDir + 1, intlen - RptDir))
            End If
        Next
    End Sub

    Sub Load_Details()
        ' A new table is made on each run so the grid never keeps rows from an earlier query.
        m_Dt = New DataTable
        Csrdatafn.GetPurchaseBillwise(Format(DtpDt.Value, "yyyy-MM-dd"), Format(DtpDtt.Value, "yyyy-MM-dd"), Trim(Txtsupcode.Text), Trim(txtBc.Text), m_Dt)
        ' Binding builds the grid columns from the table, so every column name used below must
        ' exist in the returned table or the lookup fails.
        RptView.DataSource = m_Dt
        With RptView
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            .ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font(.Font, FontStyle.Bold)
            With .Columns
                .Item("Slno").Width = 30
                .Item("Slno").HeaderText = "No"
                .Item("Slno").DisplayIndex = 0
                ' Slno and FLG are hidden, but Calc_Total still reads FLG to find the rows to
                ' highlight.
                .Item("Slno").Visible = False
                .Item("FLG").Visible = False
                .Item("PM_COD").Width = 100
                .Item("PM_COD").HeaderText = "Product Code"
                .Item("PM_COD").DisplayIndex = 1
                .Item("PM_COD").ReadOnly = True
                .Item("PM_NM").HeaderText = "Product Name"
                .Item("PM_NM").Width = 300
                .Item("PM_NM").DisplayIndex = 2
                .Item("PM_NM").ReadOnly = True
                .Item("RD_PRT").HeaderText = "By.Rate"
                .Item("RD_PRT").Width = 75
                .Item("RD_PRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_PRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_PRT").DisplayIndex = 3
                .Item("RD_PRT").Visible = True
                ' Builds a numeric format from the decimal setting: m_IDecpos = 2 gives "N2", so
                ' 1234.5 shows as 1,234.50; Trim removes the leading space that Str puts before a
                ' positive number.
                .Item("RD_PRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                .Item("RD_SRT").Width = 75
                .Item("RD_SRT").HeaderText = "Se.Rate"
                .Item("RD_SRT").DisplayIndex = 4
                .Item("RD_SRT").ReadOnly = True
                .Item("RD_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_SRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                .Item("RD_NRT").Width = 75
                .Item("RD_NRT").HeaderText = "Net.Rate"
                .Item("RD_NRT").DisplayIndex = 5
                .Item("RD_NRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_NRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_NRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                .Item("RD_MRP").Width = 75
                .Item("RD_MRP").HeaderText = "MRP"
                .Item("RD_MRP").DisplayIndex = 6
                .Item("RD_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_MRP").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                .Item("RD_MAR").Width = 75
                .Item("RD_MAR").HeaderText = "Marg%"
                .Item("RD_MAR").DisplayIndex = 7
                .Item("RD_MAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_MAR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Margin always shows two decimals, whatever the decimal setting.
                .Item("RD_MAR").DefaultCellStyle.Format = "N2"
                .Item("RD_QTY").Width = 100
                .Item("RD_QTY").HeaderText = "Quantity"
                .Item("RD_QTY").DisplayIndex = 8
                .Item("RD_QTY").ReadOnly = True
                .Item("RD_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Quantity, stock and free columns use the quantity decimal setting m_Iqtypos
                ' instead of m_IDecpos.
                .Item("RD_QTY").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
                .Item("ST_QTY").Width = 100
                .Item("ST_QTY").HeaderText = "STOCK"
                .Item("ST_QTY").DisplayIndex = 9
                .Item("ST_QTY").ReadOnly = True
                .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("ST_QTY").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
                .Item("RD_FRQ").Width = 75
                .Item("RD_FRQ").HeaderText = "Free"
                .Item("RD_FRQ").DisplayIndex = 10
                .Item("RD_FRQ").ReadOnly = True
                .Item("RD_FRQ").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_FRQ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_FRQ").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))
                .Item("RD_DIS").Width = 75
                .Item("RD_DIS").HeaderText = "Discount"
                .Item("RD_DIS").DisplayIndex = 11
                .Item("RD_DIS").ReadOnly = True
                .Item("RD_DIS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_DIS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_DIS").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                .Item("RD_TAX").Width = 75
                .Item("RD_TAX").HeaderText = "Tax"
                .Item("RD_TAX").DisplayIndex = 12
                .Item("RD_TAX").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_TAX").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("RD_TAX").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                .Item("CM_NM").Width = 200
                .Item("CM_NM").HeaderText = "Company"
                .Item("CM_NM").DisplayIndex = 13
                .Item("GE_NM").Width = 200
                .Item("GE_NM").HeaderText = "Group"
                .Item("GE_NM").DisplayIndex = 14
                .Item("SG_NM").Width = 200
                .Item("SG_NM").HeaderText = "Sub Group"
                .Item("SG_NM").DisplayIndex = 15
            End With
        End With
        ' Runs after binding and formatting, so the highlight is applied again to every fresh
        ' result.
        Calc_Total()
    End Sub
    Private Sub Calc_Total()
        ' Despite its name, nothing is summed here; each cell of a row whose flg value is "*" gets
        ' the header colours and a bold font.
        For Each r As DataGridViewRow In RptView.Rows
            If RnullS(RptView.Rows(r.Index).Cells("flg").Value) = "*" Then
                For cnt As Integer = 0 To RptView.ColumnCount - 1
                    RptView.Rows(r.Index).Cells(cnt).Style.BackColor = Color.SteelBlue
                    RptView.Rows(r.Index).Cells(cnt).Style.ForeColor = Color.White
                    RptView.Rows(r.Index).Cells(cnt).Style.Font = New System.Drawing.Font(RptView.Font, FontStyle.Bold)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Starting at row R, selects the first visible cell in columns 0 to 6 that contains the search
    ''' text, ignoring case, makes it current, and stops.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)
        Try
            Dim FoundFlag As Integer = 0
            Dim FirstRowIndex As Integer
            For FirstRowIndex = R To RptView.Rows.Count - 1
                Dim FirstColIndex As Integer = 0
                ' Indexes follow the table's column order, not the DisplayIndex order set in
                ' Load_Details.
                For FirstColIndex = 0 To 6
                    ' An empty search box matches the first visible cell reached, because every
                    ' string contains the empty string.
                    If RnullS(RptView.Item(FirstColIndex, FirstRowIndex).Value).ToString().ToUpper().Contains(Txtsrch.Text.ToUpper()) And RptView.Item(FirstColIndex, FirstRowIndex).Visible = True Then
                        RptView.Rows.Item(FirstRowIndex).Cells(FirstColIndex).Selected = True
                        ' Lets the grid repaint the selection before the current cell moves.
                        Application.DoEvents()
                        ' Making the cell current scrolls it into view and sets the row from which
                        ' Next Search continues.
                        RptView.CurrentCell = RptView.Rows(FirstRowIndex).Cells(FirstColIndex)
                        FoundFlag = 1
                        Exit For
                    End If
                    If FoundFlag = 1 Then Exit For
                Next
                If FoundFlag = 1 Then Exit For
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PurchaseBillWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the working area, then centres the main panel and stretches the grid and bottom
        ' panel: a 1366 by 728 area gives a 1331 by 578 panel at top (728 - 578) / 2 - 15 = 60,
        ' left 17.5 rounded to 18.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        PanelMain.Width = Me.Width - 35
        PanelMain.Height = Me.Height - 150
        PanelMain.Top = (Me.Height - PanelMain.Height) / 2 - 15
        PanelMain.Left = (Me.Width - PanelMain.Width) / 2
        PanelBottom.Top = PanelMain.Bottom - (PanelBottom.Height + 65)
        RptView.Height = PanelMain.Height - PanelBottom.Height - 15
        RptView.Width = PanelMain.Width - 15
        PanelBottom.Width = PanelMain.Width - 15
        ' Must be set before GetBrmas below, which uses this service.
        DbService1.Url = m_URL
        ' With branch accounting the branch box is shown; a fixed m_BranchCode fills and locks it
        ' and shows its name, and a user branch disables it. Otherwise the default branch is
        ' applied without being shown.
        If m_Sysc.BranchAccounting = True Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                Brdatafn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
        ' From here errors are skipped, so a missing Reports folder or no matching template leaves
        ' the list empty instead of stopping the load.
        On Error Resume Next
        ' Only templates named PURCHASEBILLWISE*.RPT are offered, and the first is selected.
        Get_Rpt(CmbRpt, "PURCHASEBILLWISE*.RPT")
        CmbRpt.SelectedIndex = 0
        Clearall()
    End Sub
    Sub Clearall()
        Txtsupcode.Text = ""
        Txtsupname.Text = ""
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        ' Disposing closes the form without the exit prompt that Escape shows.
        Me.Dispose()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BtnPrint.Enabled = False
        View_PurchaseBillwise()
        BtnPrint.Enabled = True
    End Sub
    ''' <summary>
    ''' Builds a separate print table with the same filters, loads the template chosen in CmbRpt,
    ''' passes the heading and firm name and address, and opens it in a new viewer.
    ''' </summary>
    Sub View_PurchaseBillwise()
        Dim RpView As New Rpt_Viewer
        Dim Rptdoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim m_Dtcr As New DataTable
        Csrdatafn.GetPurchaseBillwiseCry(Format(DtpDt.Value, "yyyy-MM-dd"), Format(DtpDtt.Value, "yyyy-MM-dd"), Trim(Txtsupcode.Text), Trim(txtBc.Text), m_Dtcr)
        Rptdoc.Load(Application.StartupPath & "\Reports\" & CmbRpt.Text)
        Rptdoc.SetDataSource(m_Dtcr)
        Rptdoc.SetParameterValue("Hdg", "BillWise Purchase")
        Rptdoc.SetParameterValue("Firmnm", Trim(m_sFirm))
        Rptdoc.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        If Len(Trim(Txtsupcode.Text)) <> 0 Then
            ' Single quotes are doubled so a code such as O'K becomes the literal 'O''K' in the
            ' selection formula.
            Rptdoc.RecordSelectionFormula = "{RPT_BILLWISWPURREG;1.SU_COD}='" & Replace(Trim(Txtsupcode.Text), "'", "''") & "'"
        End If
        RpView.CrptV.ReportSource = Rptdoc
        ' Show is non-modal, so each print opens another viewer window.
        RpView.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Search(0)
    End Sub

    Private Sub BtnNextSrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNextSrch.Click
        ' Continues below the current row without wrapping, so reaching the end with no match
        ' changes nothing.
        If RptView.CurrentRow Is Nothing Then Call Search(0) Else Call Search(RptView.CurrentRow.Index + 1)
    End Sub

    ''' <summary>
    ''' A blank code is accepted; a known code fills the supplier name; an unknown code opens the
    ''' account search and cancels validation, keeping focus in the box.
    ''' </summary>
    Private Sub Txtsupcode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtsupcode.Validating
        If Len(Trim(Txtsupcode.Text)) = 0 Then
            Exit Sub
        End If
        SupdataFn.GetAcmas(Trim(Txtsupcode.Text), Supdata, DbService1)
        If Supdata.AcExists = True Then
            Txtsupname.Text = Supdata.Acnm
            Exit Sub
        Else
            m_SrchAcmas(Txtsupcode, "")
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        m_SrchAcmas(Txtsupcode, "")
    End Sub

    Private Sub PanelMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMain.Paint

    End Sub

    Private Sub RptView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RptView.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter on the grid stores the current row's product code in the shared m_Globalcode.
            m_Globalcode = RnullS(RptView.CurrentRow.Cells("pm_cod").Value)

        End If
    End Sub

    Private Sub RptView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RptView.CellContentClick

    End Sub
End Class
End Namespace
