Namespace allaNia
Partial Public Class Patch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The OK button's work: runs the patch batches (Patch2) while the wait form that cmdSave_Click
    ''' showed is up, then closes it.
    ''' </summary>
    Private Sub PatchUpdate()
        Patch2()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseDefaultWaitForm()
        MsgBox("Over")
    End Sub
End Class
End Namespace
