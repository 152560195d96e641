' Fetches an ad hoc register for a date range and branch code from a web service and hands back
' the first table it returns.
Imports allaNia.DBService
Imports DevExpress.Pdf
Imports DevExpress.XtraRichEdit
Namespace allaNia
Public Class ClassAdhocRegisterfn
    Dim Srv As DBService.DBService = New DBService.DBService


    Public Sub GetAdhocreg(ByVal Dtf As String, ByVal Dtt As String, ByVal BRCOD As String, ByRef Dttbl As DataTable)
        Dim Ds As DataSet = New DataSet
        Try
            ' The service URL is set before each call. If the call fails or returns no tables, the
            ' error is shown in a message box and Dttbl keeps whatever the caller passed in.
            Srv.Url = m_URL
            Ds = Srv.fvGetAdhocregister(m_Constring, Dtf, Dtt, BRCOD)
            Dttbl = Ds.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & System.Environment.NewLine)
        End Try
    End Sub

End Class
End Namespace
