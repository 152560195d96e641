' Window-menu handlers of the main form: three items lay out the MDI child windows in cascade or
' tiled order through LayoutMdi, one closes every open child, and the Arrange Icons item and a
' double-click on the form both show Patch.
Imports System.Web
Imports System.Math
Imports System.Web.Mail
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.TableCell
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms.Control
Imports System.Net.Mime.MediaTypeNames
Imports System.Resources
Imports Newtonsoft.Json
Imports AxWMPLib

Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        ' LayoutMdi repositions only the MDI children open at the time of the click.
        LayoutMdi(MdiLayout.Cascade)

    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)

    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)

    End Sub


    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        Dim ChildForm As Form
        ' Each child is closed separately, so any child's FormClosing handler can still cancel and
        ' keep it open.
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Patch.Show()
    End Sub

    Private Sub Mainform_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        ' Gives the same result as the Arrange Icons item.
        Patch.Show()
    End Sub

End Class
End Namespace
