Namespace allaNia
''' <summary>
''' Stock lookups for ClassStock (ClassStock.vb). Keeps its own service instance and points it at
''' m_URL on every call.
''' </summary>
Public Class ClassStockFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Dt receives the stock rows of the product (st_* columns, one per batch and branch);
    ''' cst_exist tells whether there were any.
    ''' </summary>
    Public Sub GetStoMas(ByVal Pmcod As String, ByVal Stodata As ClassStock, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetStomas(m_Constring, Pmcod, RsDet, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                Stodata.cst_exist = True
            Else
                Stodata.cst_exist = False
            End If
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Cst_Tstqty receives the product's total stock in the branch, or 0 when there is none.
    ''' </summary>
    Public Sub GetTotStoQtyoneproduct(ByVal Pmcod As String, ByVal Brcod As String, ByVal Stodata As ClassStock)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetTotStoQtyoneproduct(m_Constring, Pmcod, "SERVICE_USER", "SERVICE_PASSWORD", Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                Stodata.Cst_Tstqty = rnull(ds.Tables(0).Rows(0)("cst_tstqty"))
            Else
                Stodata.Cst_Tstqty = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Dt receives the product's stock in each branch (Branch, Pack, Stock in packs, Loose units).
    ''' </summary>
    Public Sub GetBrStockView(ByVal Pmcod As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetBRSTOCKVIEW(m_Constring, "", Pmcod)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
End Class
End Namespace
