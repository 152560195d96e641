Namespace allaNia
Partial Public Class RFP
    Inherits System.Windows.Forms.Form

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        If Val(LblNet.Text) = 0 Then
            Exit Sub
        End If
        SaveData()
    End Sub
End Class
End Namespace
