' Maximizes the window when the CrptV control loads; the form's own Load handler is empty.
Namespace allaNia
Public Class Rpt_Viewer

    Private Sub CrptV_Load(sender As Object, e As EventArgs) Handles CrptV.Load
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Rpt_Viewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
