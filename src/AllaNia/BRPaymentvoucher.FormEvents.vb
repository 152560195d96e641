' Form event handlers that restore the window when it is activated, let it close without
' validation, and turn Enter into Tab so focus moves to the next control.
Imports System.Data.OleDb
Namespace allaNia
Partial Public Class BRPaymentvoucher
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    Private Sub BRPaymentvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning off auto-validation before closing keeps a focused control's failing
            ' Validating check from blocking the close.
            AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Buttons and grids keep Enter for their own action, so only other controls get it
                ' sent on as Tab.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or _
                 TypeOf Me.ActiveControl Is DataGrid Then
                Else
                    SendKeys.Send("{tab}")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
