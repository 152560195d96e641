' Builds a sales report grouped by sales rep and then by customer, for a date range, branch and
' optional rep code. Load_Details walks the fetched rows in order and adds header rows, product
' detail rows and subtotal rows to a table bound to the grid. The running totals are form fields
' that Load_Details shares with CusTotal and RepTotal, and each total method zeroes its own total
' after writing it. Calc_Total then colours rows by the hidden s_flg marker. Printing fetches the
' same data again and passes it to a Crystal Reports document shown in a viewer.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Public Class RepwiseCusSales
    Dim M_Dt As New DataTable()
    Dim Csrdata As New ClassSalesReport()
    Dim Csrdatafn As New ClassSalesReportfn()
    Dim prodata As New ClassProduct()
    Dim prodatafn As New ClassProductFn()
    Dim cusdata As New ClassCustomer
    Dim cusdatafn As New ClassCustomerFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim Repdata As New ClassSalesMan
    Dim srdata As New ClassPurchaseReport()
    Dim srdatafn As New ClassPurchaseReportfn()
    ''' <summary>
    ''' TAMT holds the current party's total, Tpamt the current rep's total and Gamt the grand
    ''' total.
    ''' </summary>
    Private TAMT, Ggp, Gamt, Gpper, Pamt, Tpamt, Gpamt, Amt, Gp As Double
    Dim Flg As Boolean
    Dim Pid As Double
    Dim Pcod As String = ""
    Dim Prep As String
    Public Sub Clearall()
        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today
    End Sub
    Private Sub GpBil_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Escape asks before closing, with No as the default button. Enter acts as Tab, except on
    ''' buttons and grids, where Enter keeps its normal behaviour.
    ''' </summary>
    Private Sub ProTra_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' INSERTED FOR ESCAPE KEY
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + vbQuestion) = MsgBoxResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If

            ' INSERTED FOR RETUN KEY
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}") 'sending KEY for ur control
        End If
    End Sub
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        DgvRpt.Height = Me.Height - (125 + Paneltop.Height)
        DgvRpt.Width = Me.Width - 15
        DgvRpt.Height = Me.Height - 90
        DgvRpt.Width = Me.Width - 30
        Clearall()
        DbService1.Url = m_URL
        ' With branch accounting on, a non-blank logged-in branch code is filled in, made
        ' read-only and its name looked up. With it off, the default branch is used silently.
        If Module1.m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' Len returns a number, and any non-zero length counts as True here.
            If Len(Trim(m_BranchCode)) Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If

    End Sub
    ''' <summary>
    ''' Adds a "Party Total" row flagged "#". Zeroing TAMT afterwards starts the next party from
    ''' zero and lets the party-header test in Load_Details fire.
    ''' </summary>
    Private Sub CusTotal()
        With M_Dt.Rows
            .Add("Party Total", "", "", Module1.TransformN(TAMT, 12, m_IDecpos, True, ""), "#")
        End With
        TAMT = 0

    End Sub
    ''' <summary>
    ''' Closes the open party first, so a party total always comes before its rep total.
    ''' </summary>
    Private Sub RepTotal()
        CusTotal()
        With M_Dt.Rows
            .Add("Rep Total", "", "", Module1.TransformN(Tpamt, 12, m_IDecpos, True, ""), "*")
        End With
        Tpamt = 0


    End Sub


    Sub Load_Details()
        Dim DtR As New DataTable()
        Dim Cat As Double = 0
        Dim itemQty As Double = 0
        Dim salesQty As Double = 0
        Pid = 0
        Dim RetQty As Double = 0
        Ggp = 0
        Gamt = 0
        Flg = False
        Dim totalQty As Double = 0
        TAMT = 0
        Tpamt = 0
        Gpamt = 0
        Pcod = ""
        Prep = ""
        M_Dt.Clear()
        ' Starts a fresh table on each run. Rows must be added in this column order, and s_flg
        ' marks the row type: "*" for rep headers, rep totals and the grand total, "#" for party
        ' rows, blank for detail rows.
        M_Dt = New DataTable()
        M_Dt.Columns.Add(New DataColumn("Description", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Qty", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Pack", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Amount", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))


        Csrdatafn.Getrepcusprosales(Trim(DtpFr.Text), Trim(DtpTo.Text), DtR, Trim(txtBc.Text), Trim(TxtRc.Text))
        For Each R As DataRow In DtR.Rows
            ' A non-zero running total is what marks a group as open. Example: after rows (rep A,
            ' cust X) and (rep A, cust Y), a row for rep B runs RepTotal, which writes the party
            ' and rep totals. TAMT is then 0, so the next line does not write a second party
            ' total.
            If Tpamt <> 0 And Trim(Module1.RnullS(R("rm_cod"))) <> Prep Then RepTotal()
            If TAMT <> 0 And Pcod <> Trim(Module1.RnullS(R("ac_cod"))) Then CusTotal()
            If Trim(Module1.RnullS(R("rm_cod"))) <> Prep Then
                With M_Dt.Rows
                    .Add("Rep:" & Module1.RnullS(R("rm_nm")) & "", "", "", "", "*")
                End With
            End If
            ' A party header is written when the party or the rep changes, and only after the
            ' previous party has been closed (TAMT = 0).
            If (Trim(Module1.RnullS(R("ac_cod"))) <> Pcod Or Trim(Module1.RnullS(R("rm_cod"))) <> Prep) And TAMT = 0 Then
                With M_Dt.Rows
                    .Add("Party:" & Module1.RnullS(R("ac_nm")) & "", "", "", "", "#")
                End With
            End If
            Prep = Trim(Module1.RnullS(R("rm_cod")))
            Flg = True
            ' Turns the quantity into packs: an sd_qty of 24 with a pm_un of 12 shows as 2.
            itemQty = Module1.rnull(R("sd_qty")) / Module1.rnull(R("pm_un"))
            ' Net amount is sd_amt less sd_disamt, so 500 - 25 = 475, and this is added to the
            ' party, rep and grand totals.
            Amt = Module1.rnull(R("sd_amt")) - Module1.rnull(R("sd_disamt"))
            TAMT += Amt
            Gamt += Amt
            Tpamt += Amt
            With M_Dt.Rows
                ' The Pack column shows the unit and pack size, such as "BOX[12]".
                .Add(Module1.RnullS(R("sd_pn")), Module1.TransformN(itemQty, 12, m_Iqtypos, True, ""), Trim(Module1.RnullS(R("pm_uom")) & "[" & Module1.RnullS(R("pm_un"))) & "]", Module1.TransformN(Amt, 12, m_IDecpos, True, ""), "")
            End With
            Pcod = Trim(Module1.RnullS(R("ac_cod")))
        Next
        ' Closes the last rep and party after the loop. With no rows, this still writes zero
        ' party, rep and grand totals.
        RepTotal()
        With M_Dt.Rows
            .Add("Grand Total", "", "", Module1.TransformN(Gamt, 12, m_IDecpos, True, ""), "*")
        End With
        DgvRpt.DataSource = M_Dt
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
        DgvRpt.ReadOnly = True
        DgvRpt.Columns.Item("s_flg").Visible = False
        DgvRpt.Columns.Item("Description").Width = 300
        DgvRpt.Columns.Item("Amount").Width = 100
        DgvRpt.Columns.Item("Amount").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns.Item("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Runs after binding because it styles the grid rows that the binding creates.
        Calc_Total()
    End Sub
    Private Sub Calc_Total()
        ' Styles only the first four cells, the visible columns: SteelBlue for "*" rows and
        ' MidnightBlue for "#" rows, both in bold white.
        For Each row As DataGridViewRow In DgvRpt.Rows

            If RnullS(DgvRpt.Rows(row.Index).Cells("s_flg").Value) = "*" Then
                For i As Integer = 0 To 3
                    DgvRpt.Rows(row.Index).Cells(i).Style.BackColor = Color.SteelBlue
                    DgvRpt.Rows(row.Index).Cells(i).Style.ForeColor = Color.White
                    DgvRpt.Rows(row.Index).Cells(i).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If
            If RnullS(DgvRpt.Rows(row.Index).Cells("s_flg").Value) = "#" Then
                For i As Integer = 0 To 3
                    DgvRpt.Rows(row.Index).Cells(i).Style.BackColor = Color.MidnightBlue
                    DgvRpt.Rows(row.Index).Cells(i).Style.ForeColor = Color.White
                    DgvRpt.Rows(row.Index).Cells(i).Style.Font = New Font(DgvRpt.Font, FontStyle.Bold)
                Next
            End If

        Next
    End Sub
    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click
        ' The button stays disabled while the report builds, so clicks during that time do not
        ' start another build.
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub
    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        Me.Dispose()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BtnPrint.Enabled = False
        View_SalesJournal()
        BtnPrint.Enabled = True
    End Sub
    ''' <summary>
    ''' Fills the combo with file names in the Reports folder that match pattern Fl, with the folder
    ''' prefix removed. For "C:\App\Reports\A.rpt" the prefix is 15 characters and the path is 20,
    ''' so Mid(path, 16, 5) gives "A.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        '----------- Get All Reports From Directory
        Dim SourceFiles() As String
        SourceFiles = IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim AssociatedFile As String
        Dim FileLen As Integer
        Dim LocLen As Integer
        Ctl.Items.Clear()
        For Each AssociatedFile In SourceFiles
            If IO.File.Exists(AssociatedFile) Then
                FileLen = Len(AssociatedFile)
                LocLen = Len(Application.StartupPath & "\Reports" & "\")
                Ctl.Items.Add(Mid(AssociatedFile, LocLen + 1, FileLen - LocLen))

            End If
        Next AssociatedFile
        '-----------
    End Sub

    ''' <summary>
    ''' Fetches the raw rows again instead of using M_Dt, because the report layout does its own
    ''' grouping. The report receives the firm name, the address and a heading with dd/MM/yyyy
    ''' dates.
    ''' </summary>
    Sub View_SalesJournal()
        Dim objRpt As New Rpt_Viewer
        Dim Dt, DtR As DataTable
        Dim Rpt As New ReportDocument()
        Dt = New DataTable()
        DtR = New DataTable()
        Csrdatafn.Getrepcusprosales(CDate(Trim(DtpFr.Text)), CDate(Trim(DtpTo.Text)), DtR, Trim(txtBc.Text), Trim(TxtRc.Text))
        Dim StrPath As String = Application.StartupPath
        Rpt.Load(Application.StartupPath & "\Reports\REPCUSPRO.RPT")
        Rpt.SetDataSource(DtR)
        Rpt.SetParameterValue("Firmnm", Trim(m_sFirm))
        Rpt.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        Rpt.SetParameterValue("Hdg", "Customer wise Sales from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtpTo.Value, "dd/MM/yyyy"))
        ' When a rep code is entered, the record selection formula compares field Sh_cucod with
        ' it. Single quotes are doubled so the code fits inside the quoted literal.
        If Len(Trim(TxtRc.Text)) <> 0 Then Rpt.RecordSelectionFormula = "{RPT_PURREG;1.Sh_cucod}='" & Replace(Trim(TxtRc.Text), "'", "''") & "'"
        objRpt.CrptV.ReportSource = Rpt
        objRpt.Show()
    End Sub
    Private Sub txtBc_Validating(sender As Object, e As CancelEventArgs) Handles txtBc.Validating
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists Then
            LblBc.Text = Brdata.Brnm
        Else
            ' Cancelling keeps focus in the box until an existing branch code is entered.
            e.Cancel = True
        End If
    End Sub
    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        '---------------------- HELP FOR REP
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the rep search, which works on TxtRc.
            m_srchRepMas(TxtRc)
        End If
        '---------- End F3
    End Sub
    Private Sub TxtRc_Validating(sender As Object, e As CancelEventArgs) Handles TxtRc.Validating

        ' A blank rep code passes without a lookup, and LblRc is left unchanged. An unknown code
        ' cancels validation and keeps focus in the box.
        If Len(Trim(TxtRc.Text)) = 0 Then
        Else
            Repdatafn.GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST = True Then
                LblRc.Text = Repdata.CRM_NM
            Else
                e.Cancel = True
            End If
        End If
    End Sub
End Class
End Namespace
