' Hosts child windows: each click on one accordion element opens a new AccMas inside this form,
' and the form maximizes itself whenever it is activated.
Imports DevExpress.XtraBars.Navigation


Namespace allaNia
Public Class DxMenu
    Private Sub AccordionControlElement20_Click(sender As Object, e As EventArgs) Handles AccordionControlElement20.Click
        Dim d As New AccMas
        ' MdiParent is set before Show so the window opens as a child of this form.
        d.MdiParent = Me
        d.BringToFront()
        d.Show()
    End Sub

    Private Sub DxMenu_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub DxMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FluentDesignFormContainer1.SendToBack()
        FluentDesignFormContainer1.SendToBack()

    End Sub
End Class
End Namespace
