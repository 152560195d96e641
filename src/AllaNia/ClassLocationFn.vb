Namespace allaNia
''' <summary>
''' Location master lookup for ClassLocation. Keeps its own service instance and points it at m_URL
''' on every call.
''' </summary>
Public Class ClassLocationFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Only the first row is read. On an exception Locdata keeps its earlier values.
    ''' </summary>
    Public Sub GetLOCATION(ByVal Loccod As String, ByVal Locdata As ClassLocation)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetLocation(m_Constring, Loccod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                Locdata.LocId = rnull(ds.Tables(0).Rows(0)("loc_id"))
                Locdata.Loccod = Trim(RnullS(ds.Tables(0).Rows(0)("loc_cod")))
                Locdata.Locnm = Trim(RnullS(ds.Tables(0).Rows(0)("loc_nm")))
                Locdata.Locexist = True
            Else
                Locdata.Locexist = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
End Class
End Namespace
