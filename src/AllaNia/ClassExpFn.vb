' Retrieves report tables from the remote data service: an LPO report, an indent report, and an
' Exp list and an Exp report. Each method sets Srv.Url to m_URL, calls one service method, and
' returns table 0 through the ByRef Dt. On failure it shows the message and leaves Dt unchanged.
' The first two methods query m_Constring. The Exp pair queries m_InvConstring and passes two
' further fixed arguments.
Namespace allaNia
Public Class ClassExpFn
    Private Srv As New DBService.DBService
    ''' <summary>
    ''' The arguments reach fvGetLPOReport in the same order they arrive, with Opt as an integer.
    ''' </summary>
    Public Sub GetPendPuOrd(ByVal dtf As String, ByVal Dtt As String, ByVal Brcod As String, ByVal Opt As Integer, ByRef Dt As DataTable)
        Dim Dset As New DataSet


        Try
            Srv.Url = m_URL
            Dset = Srv.fvGetLPOReport(m_Constring, dtf, Dtt, Brcod, Opt)
            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The service receives Opt before BRCOD, and Store comes last.
    ''' </summary>
    Public Sub GetIndentReport(ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, _
                               ByVal BRCOD As String, ByVal Store As Integer, ByRef Dt As DataTable)
        Dim Dset As New DataSet


        Try
            Srv.Url = m_URL
            Dset = Srv.fvGetIndentReport(m_Constring, Dtf, Dtt, Opt, BRCOD, Store)
            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The service receives Opt before Sup, the reverse of this signature. Dtf is ByRef but is only
    ''' read.
    ''' </summary>
    Public Sub GetExpList(ByRef Dtf As String, ByVal Dtt As String, ByVal Sup As String, _
                       ByVal Opt As Integer, ByVal brcod As String, ByRef Dt As DataTable)
        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.fvGetExpList(m_InvConstring, Dtf, Dtt, Opt, Sup, brcod, "svc_user", "YOUR_SERVICE_PASSWORD")

            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' The order passed on is Dtf, Dtt, Opt, Sup, Sopt, Brcod, so Opt moves ahead of Sup.
    ''' </summary>
    Public Sub GetExprpt(ByRef Dtf As String, ByVal Dtt As String, ByVal Sup As String, _
                       ByVal Opt As Integer, ByVal Sopt As Integer, ByVal Brcod As String, ByRef Dt As DataTable)

        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.fvGetExprpt(m_InvConstring, Dtf, Dtt, Opt, Sup, Sopt, Brcod, "svc_user", "YOUR_SERVICE_PASSWORD")

            ' If the returned DataSet has no tables, the exception is caught below and Dt stays as
            ' it was.
            Dt = Dset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub

End Class
End Namespace
