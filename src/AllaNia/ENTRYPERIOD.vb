' Shows and edits an entry period: loading reads the settings through the web service into SYdata
' and shows its two dates in the pickers, and saving writes the picked dates back through
' UPD_ENTRYPERIOD, then closes.
Namespace allaNia
Public Class ENTRYPERIOD
    Dim SYdata As New Classsetmas
    Dim SYdataFn As New ClasssetmasFn

    Private Sub ENTRYPERIOD_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each activation undoes minimizing or maximizing.
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub ENTRYPERIOD_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With validation off, closing is not blocked by a control holding invalid input.
        AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub ENTRYPERIOD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The service URL must be set before GET_SETTINGS uses it.
        DbService1.Url = m_URL
        SYdataFn.GET_SETTINGS(SYdata, DbService1)
        Scatter()
    End Sub

    Private Sub Scatter()
        DtpAcStartDate.Value = SYdata.AcEntryStartDate
        DtpAcEndDate.Value = SYdata.AcEntryEndDate
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Only these two fields change; the rest of SYdata keeps the values read at load.
        SYdata.AcEntryStartDate = DtpAcStartDate.Value
        SYdata.AcEntryEndDate = DtpAcEndDate.Value
        SYdataFn.UPD_ENTRYPERIOD(SYdata, DbService1)
        Close()
    End Sub
End Class
End Namespace
