' Loads a job by its code, fills the item grid from that job's detail rows, caps the offer
' discount, and issues the job with a printed or on-screen report. Validating TxtJob reads the job
' header into JobData, fills the customer and salesman fields, queries dcsaldet into Dt, and calls
' scatter to rebuild the grid. BtnCopy relies on that load: it checks Totqty and the codes, may
' save through BtnCashOk, then calls View_Bill and clears the form. Dt, JobData and Billdata are
' form-level state shared across these steps.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports allaNia.DBService
Namespace allaNia
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When both caps are set, rejects an offer over either of them and recalculates. Example:
    ''' total 1000 and 5% gives a ceiling of 50, so an offer of 60 is cleared.
    ''' </summary>
    Private Sub lblOffer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOffer.LostFocus
        Dim Maxdis As Double
        Maxdis = 0
        ' Val turns blank or non-numeric text into 0, so such an offer skips both caps and only
        ' recalculates.
        If Not Val(lblOffer.Text) = 0 Then
            ' A cap of zero means that cap is unset, and the checks run only when both are set.
            If Not Sysc.MaxCashDisper = 0 And Not Sysc.MaxCashDisAmt = 0 Then
                Maxdis = Val(Lbltot.Text) * Sysc.MaxCashDisper / 100
                If Val(lblOffer.Text) > Maxdis Then
                    lblOffer.Text = ""
                    Calc_Total()
                    Exit Sub
                End If
                ' The amount cap is checked after the percent ceiling. For example, total 2000 at
                ' 5% gives 100; with an amount cap of 80, an offer of 90 passes the first check
                ' but is cleared here.
                If Val(lblOffer.Text) > Sysc.MaxCashDisAmt Then
                    lblOffer.Text = ""
                    Calc_Total()
                    Exit Sub
                End If
            End If
        End If
        ' An accepted offer still needs a recalculation so the totals include it.
        Calc_Total()
    End Sub

    Private Sub lblOffer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOffer.TextChanged

    End Sub

    Private Sub PanelAddLess_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Billing_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        ' Cancel is set to False only when the active form is not named "Billing"; otherwise the
        ' incoming value is left as it is.
        If Form.ActiveForm.Name <> "Billing" Then
            e.Cancel = False
        End If
    End Sub

    Private Sub TxtSod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSod.TextChanged

    End Sub

    Private Sub CmbBtyp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub BtnArabic_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Arab As String
        ' If the box is cancelled it returns an empty string, which then blanks column 17. scatter
        ' loads that same column from SD_DES.
        Arab = InputBox("Arabic DescriAption", "")
        KtFlex1.TextMatrix(KtFlex1.Row, 17) = Arab
    End Sub

    Private Sub PnlHeader_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlHeader.Paint

    End Sub


    Private Sub KtFlex1_KeyUpEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent


    End Sub

    ''' <summary>
    ''' Passes six column headers to the loader, using the same array for both header arguments.
    ''' </summary>
    Private Sub BtnDataloader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDataloader.Click
        Dim h As String()
        ReDim h(6)
        h(0) = "Code"
        h(1) = "Product"
        h(2) = "Qty"
        h(3) = "Rate"
        h(4) = "Dis"
        h(5) = "Remark"
        Dim dloader As DataLoader
        dloader = New DataLoader
        dloader.PasteClip(6, h, h)
        dloader.ShowDialog()

    End Sub

    Private Sub TxtMpc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJob.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens a job search limited to rows whose jm_flg is null or empty.
            m_srchJOBMAS(TxtJob, "isnull(jm_flg,'')=''")
        End If
    End Sub

    Private Sub TxtMob_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtJob.TextChanged

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from Dt. Each row is written into the current last grid row, and a new row
    ''' is then added, so the grid ends with one blank row.
    ''' </summary>
    Private Sub scatter()
        Dim kr As DataRow
        ClearFlex()
        For Each kr In Dt.Rows
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(kr("sd_pc"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(kr("sd_pn"))

            ' Shows quantity in bundle units, while column 27 keeps the raw quantity. For example,
            ' SD_QTY 24 with SD_BUN 12 shows 2.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = Trim(rnull(kr("SD_QTY")) / rnull(kr("SD_BUN")))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(kr("SD_BUN"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = Trim(RnullS(kr("SD_FRQ")))
            ' Rescales the stored rate from SD_UN units to SD_BUN units. For example, SD_SRT 60,
            ' SD_UN 12 and SD_BUN 6 give 30.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(kr("SD_SRT")) / rnull(kr("SD_UN")) * rnull(kr("SD_BUN")), 12, m_IDecpos, True, "")
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(kr("SD_MRP")), 12, m_IDecpos, True, "")
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(kr("SD_DISPER")), 6, 2, True, "")
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(kr("SD_STPER")), 12, m_IDecpos, True, "")
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(kr("SD_AMT")), 12, m_IDecpos, True, "")
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = rnull(kr("SD_STID"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = 0
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(kr("SD_DISAMT")), 12, m_IDecpos, True, "")  'dis amt
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(kr("SD_TAXAMT")), 12, m_IDecpos, True, "")  'taxtamt 
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = ""
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(kr("SD_LCOST")), 12, m_IDecpos, True, "")
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(kr("SD_DES"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = RnullS(kr("SD_PC"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(kr("SD_CESS"))  'to get cess %
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(kr("SD_CESS2"))  'to get cess rate %
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(kr("SD_RETRATE"))  'to get ret rate
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = rnull(kr("SD_CESSAMT"))  'to get cess amt
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(kr("SD_PMID"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(kr("SD_UN"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = RnullS(kr("SD_UOM"))  'to get uom
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = rnull(kr("SD_QTY"))  'to get qty
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = RnullS(kr("SD_PC"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = RnullS(kr("SD_STID"))
            KtFlex1.Rows = KtFlex1.Rows + 1
        Next
        ' Totals are recalculated from the grid after it is filled, so Totqty reflects the loaded
        ' rows.
        Calc_Total()
    End Sub

    Private Sub TxtMob_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtJob.Validating

        Dim sqlstr As String = ""
        Dim DS As DataSet = New DataSet
        ' Validation is skipped when focus moves to the exit or close button, so the user can
        ' leave with an invalid job code.
        If ActiveControl Is btnexit Or ActiveControl Is BtnHeaderClose Then
            Exit Sub
        End If
        Call Jobdatafn.GetJobmas(Trim(TxtJob.Text), Trim(txtBranch.Text), JobData)
        If JobData.JmExists = True Then
            TxtJob.Tag = JobData.CJM_ID
            TxtCrCode.Text = JobData.CJM_ACCOD
            ' The same event args are passed on, so any Cancel set by the customer or salesman
            ' handler carries into this event.
            Call TxtCrCode_Validating(Me, e)
            TxtRc.Text = JobData.CJM_RMCOD
            TxtRemark.Text = JobData.CJM_DES
            TxtQty.Text = JobData.CJM_QTY
            TxtRc_Validating(Me, e)
            If JobData.CJM_FLG = "B" Then
                BtnPrint.Enabled = False
            Else
                BtnPrint.Enabled = True
            End If
            Srv.Url = m_URL
            ' Single quotes are doubled to keep the values inside the SQL literals. Rows are
            ' ordered by sd_slno, so grid order follows line serial.
            sqlstr = "select * from dcsaldet with (nolock) where sd_no='" & Replace(Trim(TxtJob.Text), "'", "''") & "' and sd_brcod='" & Replace(Trim(txtBranch.Text), "'", "''") & "' order by sd_slno"
            DS = Srv.fvGetAQUERY(m_Constring, sqlstr, "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY")
            Dt.Clear()
            ' Dt is replaced by the first table of the result, and scatter then reads it.
            Dt = DS.Tables(0)
            scatter()
        Else
            ' An unknown job code keeps focus in TxtJob.
            e.Cancel = True
        End If

    End Sub
    Private Sub BtnCopyOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyOk.Click


    End Sub

    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String)
        ' On Error Resume Next
        Dim objf As New Rpt_Viewer
        Dim objf1 As New Rpt_Viewer
        Dim Crpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dt As New DataTable, dtbank As New DataTable, dtbank1 As New DataTable, dtbank2 As New DataTable
        Dim dtCustAddr As New DataTable
        dt = BilldataFn.RPT_JOBISSUE(Billno, Brcod, dtCustAddr)
        ' The report layout is loaded from the Reports folder under the startup path and bound to
        ' the rows from RPT_JOBISSUE.
        Crpt.Load(Application.StartupPath & "\Reports\JOBISSUE.RPT")
        Crpt.SetDataSource(dt)
        If ChkPrint.Checked = True Then
            Dim i As Object
            ' The print count comes from Sysc.TopMargin, with 0 treated as 1. For example, 3
            ' prints three times, and each call sends one copy of pages 1 to 999.
            For i = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin) Step 1
                Crpt.PrintToPrinter(1, False, 1, 999)
            Next
            Crpt.Close()
            Crpt.Dispose()
        Else
            ' In preview mode the report is left open so the viewer can display it.
            objf.CrptV.ReportSource = Crpt
            objf.Show()

        End If
    End Sub

    Private Sub BtnCopy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        ' With no quantity there is nothing to issue, so focus returns to the grid.
        If Totqty = 0 Then
            KtFlex1.Focus()
            Exit Sub
        End If
        Calc_Total()
        If Len(Trim(TxtRc.Text)) = 0 Then
            MsgBox("Salesman Code blank")
            TxtRc.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtCrCode.Text)) = 0 Then
            MsgBox("Customer Code Not Entered")
            TxtCrCode.Focus()
            Exit Sub
        End If
        ' BtnCashOk runs only when printing is enabled, meaning the job is not flagged "B". The
        ' report is produced either way, unless that save fails.
        If BtnPrint.Enabled = True Then
            BtnCashOk_Click(Me, Nothing)
            ' A blank start of Billdata.Billno is taken to mean the save produced no bill number.
            If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then Exit Sub
        End If
        View_Bill(TxtJob.Text, txtBranch.Text)
        ' The form is cleared only after the report is produced, ready for the next job code.
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtJob.Focus()

    End Sub

End Class
End Namespace
