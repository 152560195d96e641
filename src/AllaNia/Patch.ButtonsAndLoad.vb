' Handles the patch form's buttons: Save shows a wait form and then calls PatchUpdate, load copies
' the main form's icon, and Btngrp runs a stored procedure through the database web service.
Namespace allaNia
Partial Public Class Patch
    Inherits System.Windows.Forms.Form

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowDefaultWaitForm("Patch Updating", "Please wait..")
        PatchUpdate()
    End Sub

    Private Sub Patch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Mainform.Icon
    End Sub

    Private Sub Btngrp_Click(sender As Object, e As EventArgs) Handles Btngrp.Click
        Dim strsql As String
        Dim dws As New DBService.DBService
        dws.Url = m_URL
        strsql = "EXEC SET_MAINGC"
        ' The service gets its URL from m_URL and the connection string from m_Constring, and
        ' Exec's return value is ignored.
        dws.Exec("app_user", "<SERVICE_PASSWORD>", m_Constring, strsql)
        MsgBox("Over")
    End Sub


End Class
End Namespace
