' Handles two events of the receipt voucher form: each activation restores the window to normal
' size, and closing turns off automatic validation so invalid field input does not block the
' close.
Imports System.Data.SqlClient
Imports VELDEDOR_KTSOLVER
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing

Namespace allaNia
''' <summary>
''' Receipt Voucher
''' </summary>
''' <remarks></remarks>
Partial Public Class BRReceiptvoucher
    Inherits System.Windows.Forms.Form

    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex

    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Disabling validation stops a control's failing Validating check from cancelling the
            ' close; clearing e.Cancel next undoes any cancel that validation already set.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

End Class
End Namespace
