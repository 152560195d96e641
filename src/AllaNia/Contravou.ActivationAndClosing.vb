' Restores the form to normal size whenever it is activated, and lets it close without control
' validation holding the close back.
Namespace allaNia
Partial Public Class Contravou
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Validation is disabled before closing so that a control failing its check cannot
            ' keep the form open.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch

        End Try
    End Sub
End Class
End Namespace
