' The menu handlers below open screens that aren't written yet: no class of the name they create
' exists in the program. They were moved here from the other MainFormOLD pieces, lines unchanged; this
' piece stays out of the build (a Compile Remove line in App.vbproj) until those screens exist.
Namespace allaNia
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

    ' from MainFormOLD.5.vb: Locissue
    Private Sub Location_Issue_Click(sender As Object, e As EventArgs) Handles Location_Issue.Click
        Dim newiss As New Locissue
        newiss.MdiParent = Me
        newiss.Show()
    End Sub

End Class
End Namespace
