Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Namespace allaNia
Partial Public Class DCReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No Handles clause here; runs only if attached through AddHandler.
    ''' </summary>
    Private Sub TxtCno_TextChanged(sender As Object, e As EventArgs) Handles TxtCno.TextChanged
    End Sub
End Class
End Namespace
