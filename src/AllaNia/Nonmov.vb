' Builds a stock report of items that still hold positive stock, as of a cutoff date set a number
' of days before the chosen date, with each row tagged by group, company, sub group or supplier.
' cmdSave_Click queries Trndata.RPT_NonMove, builds a string table with a closing total row and
' binds it to RptView. CmdExcel_Click then copies that grid into a new Excel workbook, while
' CmdPrint_Click runs the query again on its own and passes the raw rows to a Crystal Reports
' file. The option buttons decide both the code letter sent to the query and which master table
' TxtLoc is checked against.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine


Namespace allaNia
Public Class Nonmov
    ''' <summary>
    ''' Caption for the last grid column, set from the checked option in both cmdSave_Click and
    ''' CmdPrint_Click.
    ''' </summary>
    Dim Pnm As String
    ''' <summary>
    ''' Rebuilt on every cmdSave_Click run and bound to RptView, so the grid's column names and
    ''' order come from here.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Dtf holds the cutoff date, the chosen date minus the day count in TxtNod.
    ''' </summary>
    Dim Dtf, Dtt As Date
    Dim sDtf, sDtt As String
    Dim Dt As New DataTable
    ''' <summary>
    ''' Each Class... object below holds a record that its matching ...Fn object's Get method fills;
    ''' the code then reads an exists flag on it.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Trndata As New ClassStockReportfn
    Dim Grpdata As New ClassGeneric
    Dim GrpdataFn As New ClassGenericFn
    Dim Comdata As New ClassCompany
    Dim ComdtaFn As New ClassCompanyFn
    Dim Sgrpdata As New ClassProcat
    Dim SgrpdataFn As New ClassProcatFn
    Dim Supdata As New ClassAcmas
    Dim SupdataFn As New ClassAcmasFn

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switching AutoValidate off lets the form close even when a Validating handler would cancel
    ''' and hold focus on a bad branch or code.
    ''' </summary>
    Private Sub BrLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Fills RptView: one numbered row per record with stock above zero, then a blue total row of
    ''' value flagged "*" so the Excel export can bold it.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Pnm = ""
        Dim Dipos As Integer
        Dim Lrd As String
        Dim Ltc As String
        Dim lg_nm As String = ""
        Dim lg_cod As String = ""
        Dim sl_qty As Double = 0
        Dim sl_amt As Double = 0
        Dim cl_qty As Double = 0
        Dim cl_amt As Double = 0
        Dim iCount As Integer = 0
        Dim Itm As Double

        Dim Gcod, flg As String
        ' Maps the checked option to the code letter sent to RPT_NonMove; when none of the first
        ' three is checked, Supplier ("S") is used.
        If OptGrp.Checked = True Then
            Gcod = "G"
            Pnm = "Group"
        ElseIf OptCom.Checked = True Then
            Gcod = "C"
            Pnm = "Company"
        ElseIf OptSgrp.Checked = True Then
            Gcod = "T"
            Pnm = "Sub Group"
        Else
            Gcod = "S"
            Pnm = "Supplier"
        End If
        ' With TxtNod "30" and 10 April chosen, the cutoff is 11 March; non-numeric text gives Val
        ' 0, so the cutoff equals the chosen date.
        Dtf = DateAdd(DateInterval.Day, Val(TxtNod.Text) * -1, Dtpdtf.Value)
        ' The cutoff goes to the query as a yyyy-MM-dd string, not as a Date.
        sDtf = Format(Dtf, "yyyy-MM-dd").ToString
        M_Dt = New DataTable

        ' Every column is a string because quantities, values and dates are formatted before they
        ' are stored; s_flg stays empty except on the total row.
        M_Dt.Columns.Add(New DataColumn("s_slno", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_pc", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_nm", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_lrd", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_lid", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_qty", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_amt", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_cmnm", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        ' Only the filter code is trimmed; the branch text is passed as typed.
        Dt = (Trndata.RPT_NonMove(TxtBranch.Text, Trim(TxtLoc.Text), sDtf, Gcod))
        For Each Rec As DataRow In Dt.Rows
            Itm = rnull(Rec("st_qty"))
            ' Rows with zero or negative stock are skipped, so the serial number counts only shown
            ' rows.
            If Itm <= 0 Then
            Else
                If Itm <> 0 Then
                    iCount = iCount + 1
                    ' Dates are shown as dd-MM-yyyy; quantity is padded to width 10 with m_Iqtypos
                    ' decimals and value to width 18 with m_IDecpos decimals.
                    M_Dt.Rows.Add(iCount, RnullS(Rec("PM_COD")), RnullS(Rec("PM_NM")), Format(Rnulld(Rec("PM_LRD")), "dd-MM-yyyy"), Format(Rnulld(Rec("PM_LID")), "dd-MM-yyyy"), TransformN(rnull(Rec("st_qty")), 10, m_Iqtypos, True, ""), TransformN(rnull(Rec("st_val")), 18, m_IDecpos, True, "Y"), RnullS(Rec("cm_nm")), "")
                    ' The total sums only the value of rows that were added, not of skipped ones.
                    cl_amt = cl_amt + rnull(Rec("st_val"))
                End If
                lg_nm = Trim(RnullS(Rec("cm_nm")))
            End If
        Next
        ' The total row is added even when no record passes the filter, so the grid always has at
        ' least one row.
        M_Dt.Rows.Add("", "Total", "", "", "", "", TransformN(cl_amt, 18, m_IDecpos, True, "Y"), "", "*")
        RptView.DataSource = M_Dt
        RptView.EnableHeadersVisualStyles = False
        ' Columns are found by the names given to M_Dt, so renaming a DataColumn means changing it
        ' here too.
        With RptView.Columns
            .Item("s_slno").Width = 50
            .Item("s_slno").HeaderText = "No."
            .Item("s_slno").DisplayIndex = 0
            .Item("s_slno").ReadOnly = True
            .Item("s_pc").Width = 150
            .Item("s_pc").HeaderText = "Code"
            .Item("s_pc").DisplayIndex = 1
            .Item("s_pc").ReadOnly = True
            .Item("s_nm").Width = 400
            .Item("s_nm").HeaderText = "Name"
            .Item("s_nm").DisplayIndex = 2
            .Item("s_nm").ReadOnly = True
            .Item("s_lrd").HeaderText = "L.R.D"
            .Item("s_lrd").DisplayIndex = 3
            .Item("s_lid").HeaderText = "L.I.D"
            .Item("s_lid").DisplayIndex = 4
            .Item("s_qty").Width = 100
            .Item("s_qty").HeaderText = "Stock Qty"
            .Item("s_qty").DisplayIndex = 5
            .Item("s_qty").ReadOnly = True
            .Item("s_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_amt").Width = 130
            .Item("s_amt").HeaderText = "Value"
            .Item("s_amt").DisplayIndex = 6
            .Item("s_amt").ReadOnly = True
            .Item("s_amt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("s_flg").Width = 110
            .Item("s_flg").HeaderText = "fLG"
            .Item("s_flg").DisplayIndex = 7
            ' s_flg is hidden but stays in the Columns collection; CmdExcel_Click reads it to find
            ' the total row.
            .Item("s_flg").Visible = False
            .Item("s_cmnm").Width = 400
            .Item("s_cmnm").HeaderText = Pnm
            .Item("s_cmnm").ReadOnly = True
        End With
        ' The total row is the last M_Dt row; cell indexes follow the order the columns were
        ' added, so 0 to 7 cover every visible column and leave out s_flg at index 8.
        For c As Integer = 0 To 7
            RptView.Rows(M_Dt.Rows.Count - 1).Cells(c).Style.BackColor = Color.DodgerBlue
            RptView.Rows(M_Dt.Rows.Count - 1).Cells(c).Style.ForeColor = Color.White
        Next c
        RptView.Focus()
    End Sub
    ''' <summary>
    ''' Fits the form to the screen work area and sizes the panels and grid from it, then locks the
    ''' branch when a default branch is set.
    ''' </summary>
    Private Sub BrLedger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        PanelMain.Width = Me.Width - 35
        PanelMain.Height = Me.Height - 40
        PanelMain.Top = ((Me.Height - PanelMain.Height) / 2) - 15
        PanelMain.Left = (Me.Width - PanelMain.Width) / 2
        PanelBottom.Top = PanelMain.Bottom - (PanelBottom.Height + 65)
        RptView.Height = PanelMain.Height - PanelBottom.Height - 140
        RptView.Width = PanelMain.Width - 15
        PanelBottom.Width = PanelMain.Width - 15
        DtpDtf.Text = m_Date
        If Len(Trim(m_BranchCode)) <> 0 Then
            TxtBranch.Text = m_BranchCode
            TxtBranch.TabStop = False
            TxtBranch.Enabled = False
            BrdataFn.GetBrmas(TxtBranch.Text, Brdata, DbService1)
            If Brdata.BrExists = True Then LblBranch.Text = Brdata.Brnm
        End If
        If Len(Trim(m_UserBranch)) <> 0 Then
            TxtBranch.Enabled = False
        End If

        ' Group is the default grouping, so a first run without a choice sends "G".
        OptGrp.Checked = True
    End Sub

    Private Sub TxtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBranch.KeyDown
        If e.KeyCode = Keys.F3 Then Call m_SrchBranch(TxtBranch, "")
    End Sub

    ''' <summary>
    ''' Leaving for the Exit button skips the check so the form can still close; an unknown branch
    ''' cancels, and with AutoValidate set in Form_Activated, focus stays in the box.
    ''' </summary>
    Private Sub TxtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBranch.Validating
        If Me.ActiveControl?.Name = "cmdExit" Then Exit Sub
        BrdataFn.GetBrmas(TxtBranch.Text, Brdata, DbService1)
        If Brdata.BrExists <> True Then
            e.Cancel = True

        Else
            LblBranch.Text = Brdata.Brnm

        End If

    End Sub
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Validation with focus held is turned on again each time the form is activated, undoing
        ' the FormClosing setting.
        Me.AutoValidate = Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Form_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
    End Sub
    ''' <summary>
    ''' Copies the grid into a new visible Excel sheet: headers in row 1, grid rows from row 2,
    ''' leaving out the last column by index (s_flg) but reading it to bold rows marked "*".
    ''' </summary>
    Private Sub CmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExcel.Click
        Dim i As Integer
        Dim j As Integer
        Dim xlApp As Excel.Application = New Excel.ApplicationClass
        Dim Count As Short
        Dim ito As Short
        Try

            Dim xlbook As Excel.Workbook
            Dim xlsheet As Excel.Worksheet
            xlbook = xlApp.Workbooks.Add
            xlsheet = xlbook.Worksheets(1)
            xlApp.Visible = True
            ito = RptView.RowCount - 1
            ' Count is the index of the last column in collection order, not display order, so
            ' headers and cells are written in the order the columns were added.
            Count = RptView.Columns.Count - 1
            With xlsheet

                .Cells.Select()
                .Cells.Delete()

                For j = 0 To Count
                    If j <> Count Then
                        .Cells(1, j + 1).Value = RptView.Columns(j).HeaderText.ToString
                    End If
                Next
                For i = 0 To ito
                    For j = 0 To Count
                        If j <> Count Then
                            .Cells(i + 2, j + 1).value = RptView.Rows(i).Cells(j).Value
                        End If
                    Next
                    If RptView.Rows(i).Cells(Count).Value = "*" Then
                        .Rows(i + 2).Font.FontStyle = "Bold"
                    End If

                Next

                .Rows("1:1").Font.FontStyle = "Bold"
                .Rows("1:1").Font.Size = 10

                .Cells.Columns.AutoFit()
                .Cells.Select()
                .Cells.EntireColumn.AutoFit()
                .Cells(1, 1).Select()
            End With
        Catch ex As Exception
        Finally
            ' Only the local reference is dropped; the workbook stays open in the visible Excel
            ' window.
            xlApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same date and option logic as cmdSave_Click without reading the grid, so it works
    ''' even if the grid was never filled.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Dim Rpr As New Rpt_Viewer
        Dim crxRep As New ReportDocument

        Dim Dt As New DataTable
        Dim Dtl As New DataTable
        Dim Gcod As String = ""
        Dtf = DateAdd(DateInterval.Day, Val(TxtNod.Text) * -1, Dtpdtf.Value)
        sDtf = Format(Dtf, "yyyy-MM-dd").ToString
        If OptGrp.Checked = True Then
            Gcod = "G"
            Pnm = "Group"
        ElseIf OptCom.Checked = True Then
            Gcod = "C"
            Pnm = "Company"
        ElseIf OptSgrp.Checked = True Then
            Gcod = "T"
            Pnm = "Sub Group"
        Else
            Gcod = "S"
            Pnm = "Supplier"
        End If
        ' Unlike the grid, these rows are not filtered by stock quantity here; the report gets
        ' every row the query returns.
        Dtl = (Trndata.RPT_NonMove(TxtBranch.Text, Trim(TxtLoc.Text), sDtf, Gcod))
        crxRep.Load(Application.StartupPath & "\Reports\NONMOV.rpt")
        crxRep.SetDataSource(Dtl)
        ' The heading shows the chosen date and the day count, not the computed cutoff date.
        crxRep.SetParameterValue("hdg", "Non Moving Items on " & Format(Dtpdtf.Value, "dd/MM/yyyy") & " for Last " & Trim(TxtNod.Text) & " days")
        ' The report file must define the hdg, Firm and Firmadd parameters, or setting them fails.
        crxRep.SetParameterValue("Firm", Trim(m_sFirm))
        crxRep.SetParameterValue("Firmadd", Trim(m_sFirmadd))

        Rpr.CrptV.ReportSource = crxRep
        Rpr.Show()
        Exit Sub


    End Sub

    Private Sub TxtLoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If OptGrp.Checked = True Then
                Call m_srchgenmas(TxtLoc)
            ElseIf OptSgrp.Checked = True Then
                Call m_srchprocat(TxtLoc)
            ElseIf OptCom.Checked = True Then
                Call m_SrchCommas(TxtLoc)
            ElseIf OptSup.Checked = True Then
                Call m_SrchAcmas(TxtLoc, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty code passes with no lookup; otherwise the checked option picks the master to check,
    ''' and an unknown code cancels so focus stays in the box.
    ''' </summary>
    Private Sub TxtLoc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLoc.Validating
        If Len(Trim(TxtLoc.Text)) = 0 Then Exit Sub
        If OptGrp.Checked = True Then
            GrpdataFn.GetGenMas(TxtLoc.Text, Grpdata)
            If Grpdata.cge_exist = False Then
                e.Cancel = True

            Else
                LblLoc.Text = Grpdata.cge_nm

            End If
        ElseIf OptCom.Checked = True Then
            ComdtaFn.GetComMas(TxtLoc.Text, Comdata)
            If Comdata.CCM_EXIST = False Then
                e.Cancel = True

            Else

                LblLoc.Text = Comdata.CCM_NM


            End If
        ElseIf OptSgrp.Checked = True Then
            SgrpdataFn.GetProCatMas(TxtLoc.Text, Sgrpdata)
            If Sgrpdata.cCAT_exist = False Then
                e.Cancel = True

            Else
                LblLoc.Text = Sgrpdata.cCAT_nm

            End If
        ElseIf OptSup.Checked = True Then
            ' The supplier lookup is the only one here that is given DbService1.
            SupdataFn.GetAcmas(TxtLoc.Text, Supdata, DbService1)
            If Supdata.AcExists = False Then
                e.Cancel = True

            Else

                LblLoc.Text = Supdata.Acnm

            End If
        Else

        End If
    End Sub

    Private Sub CyvivioPanel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelMain.Paint

    End Sub

    ''' <summary>
    ''' Each option's Click only changes the caption next to TxtLoc; it does not clear a code
    ''' already typed for a different option.
    ''' </summary>
    Private Sub OptCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptCom.Click
        LblGcCap.Text = "Comp"

    End Sub

    Private Sub OptGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptGrp.Click

        LblGcCap.Text = "Group"
    End Sub

    Private Sub OptSgrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptSgrp.Click
        LblGcCap.Text = "Sub Group"
    End Sub

    Private Sub OptSup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptSup.Click

        LblGcCap.Text = "Supplier"
    End Sub

    ''' <summary>
    ''' F3 opens the search list for the checked option and then puts focus back in TxtLoc.
    ''' </summary>
    Private Sub TxtLoc_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLoc.KeyDown
        If e.KeyCode = Keys.F3 Then
            If OptCom.Checked = True Then
                Call m_SrchCommas(TxtLoc)
                TxtLoc.Focus()
            ElseIf OptGrp.Checked = True Then
                Call m_srchgenmas(TxtLoc)
                TxtLoc.Focus()
            ElseIf OptSgrp.Checked = True Then
                Call m_srchprocat(TxtLoc)
                TxtLoc.Focus()
            ElseIf OptSup.Checked = True Then
                Call m_SrchAcmas(TxtLoc, "")
                TxtLoc.Focus()
            End If
        End If

    End Sub

    Private Sub TxtLoc_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLoc.TextChanged

    End Sub

    Private Sub RptView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RptView.CellContentClick

    End Sub

    ''' <summary>
    ''' F3 asks for a search string and searches from row 0; F4 repeats the search from the row
    ''' after the current one using the string kept in Txtsrch.
    ''' </summary>
    Private Sub RptView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RptView.KeyDown
        If e.KeyCode = Keys.F3 Then
            Txtsrch.Text = ""
            Txtsrch.Text = InputBox("Enter string")
            ' An empty or blank answer does no search, and because Txtsrch is now blank, a later
            ' F4 does nothing.
            If Len(Trim(Txtsrch.Text)) <> 0 Then
                StringSearch(RptView, 0, Txtsrch)
            Else

            End If
        ElseIf e.KeyCode = Keys.F4 Then
            If Len(Trim(Txtsrch.Text)) = 0 Then

            Else
                StringSearch(RptView, RptView.CurrentRow.Index + 1, Txtsrch)
            End If
        Else
        End If
    End Sub


    ''' <summary>
    ''' F11 opens the Windows calculator minimized, with focus.
    ''' </summary>
    Private Sub Nonmov_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            Call Shell("Calc.exe", AppWinStyle.MinimizedFocus)
        End If

    End Sub
End Class
End Namespace
