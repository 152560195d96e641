Imports allaNia

Namespace My

    'The start: before UnitSel loads, the service URL and the master (company/user) catalog come from
    'My.Settings, and the master login gives the code whose companies UnitSel lists.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim MasUserdata As New ClassUserMas
            Dim MasUserdataFn As New ClassUserMasFn
            Dim Srv As New allaNia.DBService.DBService

            m_URL = My.Settings.WebServiceTest_DBService_DBService
            m_sUServer = My.Settings.UServer
            m_sUDatabase = My.Settings.UDatabase
            m_sUUser = My.Settings.UUser
            m_sUPwd = My.Settings.UPwd
            m_UConstring = "Server=" & m_sUServer & ";Initial Catalog=" & m_sUDatabase & ";User Id=" & m_sUUser & ";Pwd=" & m_sUPwd

            Srv.Url = m_URL
            MasUserdataFn.GetMasUser(My.Settings.MasUser, My.Settings.MasPwd, MasUserdata, Srv)
            If MasUserdata.UsrExists Then
                m_MasCode = MasUserdata.MasCode
            End If
        End Sub
    End Class
End Namespace
