' Closes the form from the exit button or a confirmed Escape key, restores a normal window on each
' activation, stops validation while closing, and calls ClearAll on load.
Namespace allaNia
Partial Public Class UserMas
    Inherits System.Windows.Forms.Form

#Region " Handles Form Events"
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub UserMas_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' A minimised or maximised form returns to normal size whenever it is activated.
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub UserMas_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Validation is turned off so closing does not run the active control's validation.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub UserMas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape asks for confirmation first; a No answer or any other key leaves the form open.
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do you want exit  ", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Close()
            Else : Exit Sub
            End If
        Else : Exit Sub
        End If
    End Sub

    Private Sub UserMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ClearAll()
    End Sub
#End Region

End Class
End Namespace
