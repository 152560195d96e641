Namespace allaNia
Partial Public Class Dashboard
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on the form's Load and has an empty body.
    ''' </summary>
    Private Sub Dashboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Runs on DashboardDesigner1's Load, also with an empty body.
    ''' </summary>
    Private Sub DashboardDesigner1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles DashboardDesigner1.Load

    End Sub
End Class
End Namespace
