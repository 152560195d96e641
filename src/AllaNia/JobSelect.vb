Imports System.IO
Namespace allaNia
''' <summary>
''' Picks a job of the branch for Billing (its Job button): the job's issued items are shown, and
''' on Ok they are written to HOLD\jobcall.xml, which Billing's RecallJob reads back into the bill
''' (TRD_PC, TRD_DES, TRD_QTY, TRD_BUN, TRD_SRT, TRD_INV, TRD_DCSHID and TRD_JOBID of each Table).
''' </summary>
Public Class JobSelect
    Dim JOBData As New Classjobmas
    Dim JOBDataFn As New ClassJobmasFn
    Dim Billdatafn As New ClassBillingFn
    Dim Dt As New DataTable

    Private Sub JobSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtJob.Text = ""
        LblParty.Text = ""
        Dt = New DataTable
        DgvItem.DataSource = Nothing
        ' A file left from an earlier pick is not recalled again.
        Try
            Kill(Application.StartupPath & "\" & "HOLD" & "\" & "jobcall.xml")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub JobSelect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The job box's refusal, which Mono checks again on closing, does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub TxtJob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJob.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchJOBMAS(TxtJob, "isnull(jm_flg,'')=''")
        End If
    End Sub

    Private Sub TxtJob_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtJob.Validating
        If ActiveControl Is btnexit Or Len(Trim(TxtJob.Text)) = 0 Then Exit Sub
        JOBDataFn.GetJobmas(Trim(TxtJob.Text), Trim(TxtBrcod.Text), JOBData)
        If Not JOBData.JmExists Then
            MsgBox("Invalid Job No")
            e.Cancel = True
            Exit Sub
        End If
        LblParty.Text = JOBData.CJM_ACCOD & "  " & JOBData.CJM_DES
        Dim AddrDt As New DataTable
        Dt = Billdatafn.RPT_JOBISSUE(Trim(TxtJob.Text), Trim(TxtBrcod.Text), AddrDt)
        DgvItem.DataSource = Dt
    End Sub

    Private Function Col(ByVal Dr As DataRow, ByVal Name As String) As Object
        If Dr.Table.Columns.Contains(Name) Then Return Dr(Name)
        Return ""
    End Function

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If Len(Trim(TxtJob.Text)) = 0 Or Dt.Rows.Count = 0 Then
            MsgBox("Job Not Selected")
            TxtJob.Focus()
            Exit Sub
        End If
        Dim Xdt As New DataTable("Table")
        For Each C As String In New String() {"TRD_PC", "TRD_DES", "TRD_QTY", "TRD_BUN", "TRD_SRT", "TRD_INV", "TRD_DCSHID", "TRD_JOBID"}
            Xdt.Columns.Add(New DataColumn(C, GetType(String)))
        Next
        For Each Dr As DataRow In Dt.Rows
            Xdt.Rows.Add(RnullS(Col(Dr, "SD_PC")), RnullS(Col(Dr, "SD_DES")), rnull(Col(Dr, "SD_QTY")), rnull(Col(Dr, "SD_BUN")), _
                         rnull(Col(Dr, "SD_SRT")), rnull(Col(Dr, "SD_INV")), rnull(Col(Dr, "SD_SHID")), JOBData.CJM_ID)
        Next
        Directory.CreateDirectory(Application.StartupPath & "\" & "HOLD")
        Xdt.WriteXml(Application.StartupPath & "\" & "HOLD" & "\" & "jobcall.xml")
        Me.Close()
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub
End Class
End Namespace
