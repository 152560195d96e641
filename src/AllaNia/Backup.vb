Namespace allaNia
''' <summary>
''' Tools > Backup: backs up the year's accounts and inventory databases into the folder given
''' (BACKUP DATABASE through the service's Exec), each file named after its database and the time.
''' </summary>
Public Class Backup
    ''' <summary>
    ''' One service object serves both Exec calls, and its Url is set from m_URL on each backup
    ''' rather than once at construction.
    ''' </summary>
    Private Srv As New DBService.DBService

    Private Sub Backup_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub Backup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Validation is turned off and the cancel flag cleared so no control's Validating can keep
        ' the form from closing.
        AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub Backup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The folder box starts at m_Sysc.TemPdir, which the user may change by typing or
        ' browsing.
        TxtPath.Text = m_Sysc.TemPdir
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim Fd As New FolderBrowserDialog
        ' The dialog opens at the folder already typed, so browsing starts from the current
        ' choice.
        Fd.SelectedPath = Trim(TxtPath.Text)
        If Fd.ShowDialog() = DialogResult.OK Then TxtPath.Text = Fd.SelectedPath
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub

    Private Sub CmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBackup.Click
        ' The stamp is taken once, so both files share the same time. It is precise only to the
        ' minute, so two backups in the same minute get the same file names.
        Dim Stamp As String = Format(Now, "yyyyMMdd_HHmm")
        ' A blank or all-space folder is refused before any call is made.
        If Trim(TxtPath.Text) = "" Then
            MsgBox("Backup folder not given")
            TxtPath.Focus()
            Exit Sub
        End If
        Try
            Srv.Url = m_URL
            Srv.Exec("SERVICE_USER", "SERVICE_PASSWORD", m_Constring, "BACKUP DATABASE [" & m_sDatabase & "] TO DISK = '" & Trim(TxtPath.Text) & "\" & m_sDatabase & "_" & Stamp & ".BAK'")
            ' The inventory database is backed up only when one is named and it differs from the
            ' accounts database, ignoring case and outer spaces, so a shared database is not
            ' written twice.
            If Trim(m_InvDbase) <> "" And UCase(Trim(m_InvDbase)) <> UCase(Trim(m_sDatabase)) Then
                Srv.Exec("SERVICE_USER", "SERVICE_PASSWORD", m_InvConstring, "BACKUP DATABASE [" & m_InvDbase & "] TO DISK = '" & Trim(TxtPath.Text) & "\" & m_InvDbase & "_" & Stamp & ".BAK'")
            End If
        Catch ex As Exception
            ' A failure in either call stops here and leaves the form open. A file the first call
            ' already wrote stays on disk.
            MessageBox.Show(ex.Message & Environment.NewLine & "Backup not taken")
            Exit Sub
        End Try
        ' This is reached only when every Exec call returned without throwing.
        MsgBox("Backup Over")
        Close()
    End Sub
End Class
End Namespace
