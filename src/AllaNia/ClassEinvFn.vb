' Fetches tables of e-invoice and credit-note headers from the remote data service for printing,
' upload and cancellation. Each method sets the shared Srv proxy's Url to m_URL and calls one
' service method with m_Constring and the caller's filters. It then hands back table 0 of the
' result through the ByRef Dt. On any exception it shows the message and returns with Dt
' unchanged, so Dt can still hold an earlier table.
Namespace allaNia
Public Class ClassEinvFn

    Private Srv As New DBService.DBService
    ''' <summary>
    ''' The service takes the filters in the order Opt, Dtf, Dtt, BRCOD, not in the order of this
    ''' signature; keep that mapping when editing either side.
    ''' </summary>
    Public Sub GetBarcodegrndet(ByVal Opt As String, ByVal BRCOD As String, ByVal Dtf As String, ByVal Dtt As String, _
                       ByRef Dt As DataTable)

        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.GetQRCODINVOICEFROPRINT(m_Constring, Opt, Dtf, Dtt, BRCOD)

            ' Dt receives the table object from the returned DataSet itself. A DataSet with no
            ' tables throws here, and the exception is caught.
            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' This method uses the same argument reordering as GetBarcodegrndet: BRCOD is passed last.
    ''' </summary>
    Public Sub GetECRNPRINT(ByVal Opt As String, ByVal BRCOD As String, ByVal Dtf As String, ByVal Dtt As String, _
                      ByRef Dt As DataTable)

        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.GetQRCODCRNOTEFROPRINT(m_Constring, Opt, Dtf, Dtt, BRCOD)

            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The date and branch are passed as strings, unit as a 32-bit integer, followed by two fixed
    ''' service arguments.
    ''' </summary>
    Public Sub Getecrnheadforupload(ByVal Dat As String, ByVal Brcod As String, ByVal unit As Int32, ByRef Dt As DataTable)
        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.GET_INVHEADFORECRNOTE(m_Constring, Dat, Brcod, unit, "svc_user", "YOUR_SERVICE_KEY")
            ' The ByRef assignment happens only after the service call succeeds, so a failed call
            ' leaves the caller's table in place.
            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub

    Public Sub Geteinvheadforupload(ByVal Dat As String, ByVal Brcod As String, ByVal unit As Int32, ByRef Dt As DataTable)
        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.GET_INVHEADFOREINVOICE(m_Constring, Dat, Brcod, "svc_user", "YOUR_SERVICE_KEY")
            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The cancellation lookups take only a date and a branch code.
    ''' </summary>
    Public Sub GeteinvheadforCancel(ByVal Dat As String, ByVal BRCOD As String, ByRef Dt As DataTable)
        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.GET_INVHEADFORECANCEL(m_Constring, Dat, BRCOD, "svc_user", "YOUR_SERVICE_KEY")
            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors GeteinvheadforCancel but calls the credit-note service method.
    ''' </summary>
    Public Sub GeteCRNheadforCancel(ByVal Dat As String, ByVal BRCOD As String, ByRef Dt As DataTable)
        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.GET_CRNHEADFORECANCEL(m_Constring, Dat, BRCOD, "svc_user", "YOUR_SERVICE_KEY")
            Dt = Dset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub
End Class
End Namespace
