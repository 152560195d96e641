' Prints a monthwise sales report through Crystal Reports for a date range, optionally filtered by
' branch, salesman and customer codes. On load, the report combo is filled with the MONTHSALE*.RPT
' layouts found in the Reports folder beside the executable, and the branch box is set up from the
' branch accounting settings. Each code box is checked against its master record when focus leaves
' it: the name is shown, or focus stays while the code is unknown. Print passes the dates and
' codes to GetMonthsales, binds the returned table to the chosen layout and opens it in a viewer
' window.
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Public Class MonthSales

    ''' <summary>
    ''' Each Fn object fills the data object handed to it, and these data objects are reused, so
    ''' every lookup overwrites the previous result.
    ''' </summary>
    Dim Csrdata As New ClassSalesReport
    Dim Csrdatafn As New ClassSalesReportfn
    Dim prodata As New ClassProduct
    Dim prodatafn As New ClassProductFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Dim cusdata As New ClassAcmas
    Dim cusdatafn As New ClassAcmasFn
    Dim Repdatafn As New ClassSalesManFn
    Dim Repdata As New ClassSalesMan

    Private Sub txtcode_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DtTo_ValueChanged(sender As Object, e As EventArgs) Handles DtpTo.ValueChanged

    End Sub
    Sub Clearall()
        ' Both dates default to today, so an untouched form reports a single day.
        DtpFr.Value = Date.Today
        DtpTo.Value = Date.Today
    End Sub
    Private Sub GpBil_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ProTra_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so a stray Enter does not close the
            ' form.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            Else

            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab everywhere except on buttons and grids, where it keeps its own
            ' meaning.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then

            Else
                SendKeys.Send("{tab}")
            End If

        End If
    End Sub

    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Clearall()
        DbService1.Url = m_URL
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True

            ' When a branch is fixed for the session, the box is locked to it and skipped by
            ' tabbing.
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        Else
            ' Without branch accounting, the default branch is still passed as the filter.
            txtBc.Text = m_DefaultBranch
        End If
        Call Get_Rpt(Me.CmbRpt, "MONTHSALE*.RPT")
        ' At least one matching layout file must exist, or selecting index 0 of an empty list
        ' raises an exception.
        CmbRpt.SelectedIndex = 0
    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnGenerate.Click

        Me.BtnGenerate.Enabled = False
        Me.BtnGenerate.Enabled = True
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        Me.Dispose()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        Clearall()

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Me.BtnPrint.Enabled = False
        Call View_SalesJournal()
        Me.BtnPrint.Enabled = True
    End Sub

    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim filepath As String() = System.IO.Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Ctl.Items.Clear()
        Dim Fn As String
        For Each Fn In filepath
            If System.IO.File.Exists(Fn) Then
                Dim Vl As Integer = Len(Fn)
                Dim Vl1 As Integer = Len(Application.StartupPath + "\Reports\")
                ' The folder prefix is cut off. For example, with startup path C:\App, Vl1 is 15,
                ' so C:\App\Reports\MONTHSALE1.RPT becomes MONTHSALE1.RPT.
                Ctl.Items.Add(Mid(Fn, Vl1 + 1, Vl - Vl1))
            End If
        Next
    End Sub


    Sub View_SalesJournal()
        Dim Rv As New Rpt_Viewer

        Dim Rptdoc As New ReportDocument
        Dim dt As New DataTable
        Dim Tdt As New DataTable
        ' The dates are parsed from the pickers' text with the current culture, and blank salesman
        ' or customer codes reach the query as empty strings.
        Csrdatafn.GetMonthsales(CDate(Trim(DtpFr.Text)), CDate(Trim(DtpTo.Text)), Tdt, Trim(TxtRc.Text), Trim(TxtCucod.Text), Trim(txtBc.Text))

        Dim P As String = Application.StartupPath
        ' The combo holds only the file name, so the path is rebuilt from the same folder Get_Rpt
        ' scanned.
        Rptdoc.Load(Application.StartupPath + "\Reports\" + CmbRpt.Text)
        Rptdoc.SetDataSource(Tdt)

        ' Every layout must declare the Firm and Hdg parameters.
        Rptdoc.SetParameterValue("Firm", Trim(m_sFirm))
        Rptdoc.SetParameterValue("Hdg", "Monthwise Sales from " + Format(DtpFr.Value, "dd/MM/yyyy") + " To " + Format(DtpTo.Value, "dd/MM/yyyy"))


        Rv.CrptV.ReportSource = Rptdoc
        ' The viewer is shown modeless, so several reports can be open at once.
        Rv.Show()
    End Sub

    Private Sub txtBc_Validated(sender As Object, e As EventArgs) Handles txtBc.Validated

    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        ' Unlike the salesman and customer boxes, an empty branch code is still looked up here.
        BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
        If Brdata.BrExists Then
            LblBc.Text = Brdata.Brnm
        Else
            ' Cancelling keeps focus in the box until a known branch is entered.
            e.Cancel = True
        End If
    End Sub


    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the salesman search for this box.
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' A blank salesman code is accepted and leaves the previous name label unchanged.
        If Len(Trim(TxtRc.Text)) = 0 Then
        Else
            Repdatafn.GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST Then
                LblRc.Text = Repdata.CRM_NM
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub TxtRc_TextChanged(sender As Object, e As EventArgs) Handles TxtRc.TextChanged

    End Sub

    Private Sub TxtCucod_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCucod.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCucod, "")
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TxtCucod.TextChanged

    End Sub

    Private Sub TxtCucod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCucod.Validating
        ' A blank customer code skips the lookup, so no customer filter is required.
        If Len(Trim(TxtCucod.Text)) = 0 Then
        Else
            cusdatafn.GetAcmas(TxtCucod.Text, cusdata, DbService1)
            If cusdata.AcExists Then
                LblCucod.Text = cusdata.Acnm
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub LblCucod_TextChanged(sender As Object, e As EventArgs) Handles LblCucod.TextChanged

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
End Namespace
