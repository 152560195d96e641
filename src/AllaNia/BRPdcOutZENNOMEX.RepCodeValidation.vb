' Checks TxtRc through Repdatafn.GetRepMas when focus leaves it: a blank passes, a found code puts
' its name in Lblrep, and an unfound code cancels so focus stays.
Namespace allaNia
Partial Public Class BRPdcOutZENNOMEX
    Inherits System.Windows.Forms.Form

    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        If Trim(TxtRc.Text) = "" Then
        Else
            Repdatafn.GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST = True Then
                Lblrep.Text = Repdata.CRM_NM
            Else
                e.Cancel = True
            End If

        End If
    End Sub

End Class
End Namespace
