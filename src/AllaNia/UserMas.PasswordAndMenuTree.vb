' Serves a user-master form: it checks a typed branch code against the branch master and shows its
' name, and it makes checking a menu-tree node carry down to the nodes beneath it. Branch lookups
' go through Brdatafn.GetBrmas, which fills the shared Brdata object that the handler then reads.
' The First flag, held outside these handlers, turns the tree cascade off while it is True.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace allaNia
Partial Public Class UserMas
    Inherits System.Windows.Forms.Form

    Private Sub txtBranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        ' A blank or all-space branch passes with no lookup and leaves lblBranch as it was.
        If Len(Trim(txtBranch.Text)) = 0 Then
            Exit Sub
        End If
        ' The code is trimmed first, so "  B01 " is looked up as "B01"; the result comes back
        ' through Brdata.
        Brdatafn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then
            ' Cancelling keeps focus in the branch box, together with the AutoValidate mode set on
            ' activation, until a known code is entered.
            e.Cancel = True
        Else
            lblBranch.Text = Brdata.BrnM
        End If
    End Sub

    Private Sub txtRetypePswd_TextChanged(sender As Object, e As System.EventArgs) Handles txtRetypePswd.TextChanged
    End Sub


    Private Sub txtRetypePswd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtRetypePswd.Validating

    End Sub

    Private Sub txtPswd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPswd.Validating

    End Sub

    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Set on each activation, so any failing Validating handler blocks leaving its control.
        Me.AutoValidate = AutoValidate.EnablePreventFocusChange
        Me.WindowState = FormWindowState.Normal

    End Sub
    Private Sub Form_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub TxtLoc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtLoc.KeyDown
        If e.KeyCode = Keys.F3 Then

        End If
    End Sub

    Private Sub TxtLoc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtLoc.Validating

    End Sub

    Private Sub TxtCardName_TextChanged(sender As Object, e As System.EventArgs)
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As System.EventArgs) Handles txtName.TextChanged
    End Sub

    Private Sub TrvMenu_AfterCheck(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TrvMenu.AfterCheck

        Dim i As Int32
        ' While First is True, a node's check changes without touching its children.
        If First = True Then Exit Sub
        If e.Node.Checked = True Then
            ' Setting a child's Checked raises AfterCheck for that child, so the state spreads
            ' down every level below the node.
            For i = 0 To e.Node.Nodes.Count - 1
                e.Node.Nodes(i).Checked = True
            Next i
        Else
            For i = 0 To e.Node.Nodes.Count - 1
                e.Node.Nodes(i).Checked = False
            Next i
        End If

    End Sub

    Private Sub TrvMenu_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TrvMenu.AfterSelect

    End Sub

    Private Sub TrvMenu_Click(sender As Object, e As System.EventArgs) Handles TrvMenu.Click

    End Sub
End Class
End Namespace
