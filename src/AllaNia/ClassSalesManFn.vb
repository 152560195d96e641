Namespace allaNia
''' <summary>
''' Salesman master lookups for ClassSalesMan (BusinessLayer.vb). Keeps its own service instance and
''' points it at m_URL on every call.
''' </summary>
Public Class ClassSalesManFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Only the first row is read. On an exception Repdata keeps its earlier values, CRM_EXIST
    ''' included.
    ''' </summary>
    Public Sub GetRepMas(ByVal Repcod As String, ByVal Repdata As ClassSalesMan)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetSalesManMas(m_Constring, Repcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                Repdata.CRM_ID = rnull(ds.Tables(0).Rows(0)("crm_id"))
                Repdata.CRM_COD = Trim(RnullS(ds.Tables(0).Rows(0)("crm_cod")))
                Repdata.CRM_NM = Trim(RnullS(ds.Tables(0).Rows(0)("crm_nm")))
                Repdata.CRM_SF = RnullS(ds.Tables(0).Rows(0)("crm_sf"))
                Repdata.CRM_PASSWORD = RnullS(ds.Tables(0).Rows(0)("crm_password"))
                Repdata.CRM_EXIST = True
            Else
                Repdata.CRM_EXIST = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
End Class
End Namespace
