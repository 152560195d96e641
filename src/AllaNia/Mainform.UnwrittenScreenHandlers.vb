' The menu handlers below open screens that the program doesn't hold: no class of the name they
' create exists, and no menu item or event is joined to them. They stand apart from the other Mainform
' pieces, lines unchanged, and this piece is out of the build (a Compile Remove line in App.vbproj).
Namespace allaNia
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    ' from Mainform.InventoryAndReportMenus.vb: gpbill
    Private Sub BillwiseGPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' gpbill differs from GpBil, which the BillWiseGP menu opens, by more than case, so they
        ' are two different types.
        Dim form As gpbill
        form = New gpbill
        form.MdiParent = Me
        form.Show()
    End Sub

    ' from Mainform.InventoryAndReportMenus.vb: Billsale
    Private Sub BillwiseSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens Billsale, a different type from SalRegDet, which the bill-wise sales menu item
        ' opens.
        Dim billsale As New Billsale
        billsale.MdiParent = Me
        billsale.Show()
    End Sub

End Class
End Namespace
