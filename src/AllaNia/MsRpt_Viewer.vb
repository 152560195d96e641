' Maximizes the viewer form and refreshes its report, both from handlers bound to the same Load
' event.
Namespace allaNia
Public Class MSRpt_Viewer

    
    Private Sub CrptV_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Rpt_Viewer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs on every load, so the report is refreshed each time the form opens.
        Rptview.RefreshReport()
    End Sub
End Class
End Namespace
