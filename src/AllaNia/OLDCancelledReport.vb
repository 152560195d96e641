' A Windows Forms screen lists cancelled bills for a date range and branch, either in a grid or as
' a Crystal report. On load it fills the report chooser from CANCELLED*.RPT files in the Reports
' folder under the startup path, and it sets up the branch box from global settings. Generate and
' Print both fetch rows through Csrdatafn.GetCancelledBills with the same date texts and trimmed
' branch code. Print then loads the chosen report file, binds those rows, and passes the firm
' name, firm address and a heading.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Namespace allaNia
Public Class OLDCancelledReport
    Private Csrdata As New ClassStockReport
    Private Csrdatafn As New ClassStockReportfn
    Private ListDt As New DataTable
    Private ListString, Opt As String
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn

    ''' <summary>
    ''' Resets the start date to today and selects the first value option. It runs on load before
    ''' errors are suppressed, so CmbVal needs at least one item.
    ''' </summary>
    Sub Clearall()
        DtpFr.Value = Date.Today
        CmbVal.SelectedIndex = 0
    End Sub

    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Escape asks before closing, with No as the default button. Enter acts like Tab, except on
    ''' buttons and grids, where Enter keeps its own action.
    ''' </summary>
    Private Sub BatchStock_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", vbDefaultButton2 + vbQuestion + vbYesNo) = vbYes Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Clearall()
        ' From here on a failing step is skipped and the next runs, so finding no report files
        ' leaves CmbRpt empty without stopping the load.
        On Error Resume Next
        Get_Rpt(CmbRpt, "CANCELLED*.RPT")
        CmbRpt.SelectedIndex = 0
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            ' A fixed branch code locks the box to that code and shows the branch name.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            ' When a user branch is set, the box is disabled entirely.
            If Len(Trim(m_UserBranch)) <> 0 Then

                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    Sub Load_Details()
        Dim TDt As New DataTable
        Dim DmgDt As New DataTable
        DmgDt.Clear()
        DmgDt = New DataTable
        ' The dates are passed as the pickers' display text, not as Date values.
        Csrdatafn.GetCancelledBills(DtpFr.Text, DtPto.Text, Trim(txtBc.Text), TDt)
        DgvRpt.DataSource = TDt
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ReadOnly = True
    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        ' Closes the form without the confirmation that Escape asks for.
        Me.Dispose()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        Clearall()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click

        Dim writer As New StringWriter()
        Dim dt As New DataTable
        ' Shrinks the input frame to 45 pixels before the report is shown.
        FraInput.Height = 45
        BtnPrint.Enabled = False
        Try
            View_Report()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            BtnPrint.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills Ctl with the names of files matching pattern Fl, stripping the folder prefix. With a
    ''' startup path of C:\App, the prefix "C:\App\Reports\" has 15 characters, so the 29-character
    ''' file path "C:\App\Reports\CANCELLED1.RPT" yields Mid from position 16 for 14 characters,
    ''' giving "CANCELLED1.RPT".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim files As String()
        Dim Fn As String
        Dim L1, L2 As Integer
        files = IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each Fn In files
            If File.Exists(Fn) Then
                L1 = Len(Fn)
                L2 = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(Fn, L2 + 1, L1 - L2))
            End If
        Next
    End Sub

    Sub View_Report()
        Dim Rpt As New Rpt_Viewer()
        Dim ListTable As DataTable
        Dim report As New ReportDocument
        Dim Str As String
        ListTable = New DataTable
        Str = Application.StartupPath
        ' The file name comes from the CmbRpt text, so the selected entry must name a file in the
        ' Reports folder.
        report.Load(Application.StartupPath & "\Reports\" & CmbRpt.Text)
        Csrdatafn.GetCancelledBills(DtpFr.Text, DtPto.Text, Trim(txtBc.Text), ListTable)
        report.SetDataSource(ListTable)
        ' The loaded report must define the parameters Firmnm, Firmadd and Hdg.
        report.SetParameterValue("Firmnm", Trim(m_sFirm))
        report.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        report.SetParameterValue("Hdg", "Cancelled Reports From " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy"))
        Rpt.CrptV.ReportSource = report
        Rpt.Show()

    End Sub

    Private Sub cmbList_ValueMemberChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbList_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' F3 opens the branch search for this box, and any error it raises is ignored.
    ''' </summary>
    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps focus in the box while the code is empty or names no existing branch. A valid code
    ''' shows the branch name, and an exception clears the label and shows its message.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If

            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
            LblBc.Text = ""
            e.Cancel = True
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
