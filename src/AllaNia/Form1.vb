' Handles Paint on CyvivioPanel6 but draws nothing, leaving default painting.
Namespace allaNia
Public Class Form1

    Private Sub CyvivioPanel6_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles CyvivioPanel6.Paint

    End Sub
End Class
End Namespace
