' Grid event handlers for the query screen. Zero receipt and issue cells show blank, the focused
' row's handle is kept in Crow, and Escape hides the transaction panel.
Namespace allaNia
Partial Public Class Pquery
    Inherits System.Windows.Forms.Form

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.Name = "colReceipt" Or e.Column.Name = "colIssue" Then
                ' Only the displayed text is blanked, so the cell's value stays zero.
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Crow follows every focus change. In a DevExpress grid the handle can be negative for
        ' group rows.
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Escape closes the panel the same way as the exit button and goes back to the product code.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Escape Then
            PnlTrn.Visible = False
            txtcode.Focus()
        Else
        End If
    End Sub
End Class
End Namespace
