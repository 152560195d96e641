Namespace allaNia
''' <summary>
''' Posting of the day's cash sales to the accounts, for ClassAcPost. Keeps its own service instance
''' and points it at m_URL on every call.
''' </summary>
Public Class ClassAcPostFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Returns the cash-sales closing of the default branch for the period, as the DataSet XML text
    ''' the service gives.
    ''' </summary>
    Public Function GetCASHSALESCLOSING(ByVal Dtf As String, ByVal Dtt As String) As String
        Srv.Url = m_URL
        Return Srv.fvGetCASHSALESACPOST(m_Constring, Dtf, Dtt, m_DefaultBranch)
    End Function

    ''' <summary>
    ''' Posts the closing text for the period and returns the service's answer ("Over" or "0" when
    ''' done). Posttyp is the screen's confirmation mark; the service call has no place for it.
    ''' </summary>
    Public Function InsertSalesPosting(ByVal Xs As String, ByVal Dtf As String, ByVal Posttyp As String, ByVal Dtt As String) As String
        Srv.Url = m_URL
        Return Srv.fbAddACPOSTINGPOS(Dtf, Dtt, m_DefaultBranch, Xs, m_Constring)
    End Function
End Class
End Namespace
