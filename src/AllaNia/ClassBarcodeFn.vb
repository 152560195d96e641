Namespace allaNia
''' <summary>
''' Barcode lookups and the barcode print layout for ClassBarcode. Keeps its own service instance
''' and points it at m_URL on every call.
''' </summary>
Public Class ClassBarcodeFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Finds the product a scanned barcode belongs to. Only the first row is read.
    ''' </summary>
    Public Sub GetBarcodeDet(ByVal Barcode As String, ByVal Barcodedata As ClassBarcode)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetBarcodedet(m_Constring, Barcode)
            If ds.Tables(0).Rows.Count > 0 Then
                Barcodedata.CB_pmcode = Trim(RnullS(ds.Tables(0).Rows(0)("cb_pmcode")))
                Barcodedata.Barcodeexists = True
            Else
                Barcodedata.Barcodeexists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Dt receives the saved print layout rows of the code. On failure Dt keeps its value.
    ''' </summary>
    Public Sub GetBarcodeFORM(ByVal Cod As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetBarcodeFORM(m_Constring, Cod)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub AddBarcodform(ByVal Cod As String, ByVal Xs As String)
        Dim b As Boolean
        Srv.Url = m_URL
        b = Srv.fbAddBarcodform(Cod, Xs, m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
        If b = False Then
            MessageBox.Show("not added")
        End If
    End Sub
End Class
End Namespace
