Namespace allaNia
''' <summary>
''' Van (location) issue returns for ClassLocIssue. Keeps its own service instance and points it at
''' m_URL on every call.
''' </summary>
Public Class ClassLocissueFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Dt receives what the location still holds; Exists tells whether there was anything.
    ''' </summary>
    Public Sub Getlocreturn(ByVal Locid As Double, ByVal Brcod As String, ByVal Locdata As ClassLocIssue, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetLOCRETURN(m_Constring, Locid, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                Locdata.Exists = True
            Else
                Locdata.Exists = False
            End If
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Bills everything the location sold. Returns the service's answer, "OK" when done.
    ''' </summary>
    Public Function Updatevanbillall(ByVal Locdata As ClassLocIssue) As String
        Srv.Url = m_URL
        Return Srv.fsUpdateVANBillALL(m_Constring, Format(Locdata.Bdt, "yyyy-MM-dd"), Locdata.Brcod, Locdata.Locid, m_sAcbase & ".dbo.get_savou", m_sAcbase & ".dbo.add_ledger", m_IDecpos, "SERVICE_USER", "SERVICE_PASSWORD")
    End Function
End Class
End Namespace
