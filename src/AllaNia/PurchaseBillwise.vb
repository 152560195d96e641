' Fetches purchase bill data through a DBService web service client and returns the first table of
' the resulting DataSet through a ByRef DataTable. Each method points the client at m_URL before
' calling it and passes m_Constring along with the date range, supplier and branch code. Any
' exception is shown in a MessageBox rather than rethrown. Because the DataTable is assigned last,
' a failure leaves the caller's table unchanged.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports DevExpress.XtraSpreadsheet.Commands

Namespace allaNia
<Serializable> _
Public Class ClassPurchaseBillwise
End Class

Public Class ClassPurchaseBillwisefn
    ''' <summary>
    ''' One client is created in the constructor and shared by every method of the instance.
    ''' </summary>
    Private Srv As DBService.DBService
    Sub New()
        Srv = New DBService.DBService
    End Sub
    Public Sub GetPurchaseBillwise(ByVal DTF As String, ByVal dtt As String, ByVal sup As String, ByVal BRCOD As String, ByRef Dttbl As DataTable)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetPurchaseBillwise(m_Constring, DTF, dtt, sup, BRCOD, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    Public Sub Getgrninfo(ByVal Sup As String, ByRef Dttbl As DataTable)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL

            Dttbl = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    Public Sub GetGrninfodet(ByVal Grn As String, ByVal Id As Double, ByRef Dttbl As DataTable)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL

            Dttbl = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    Public Sub GetPurchaseBillwiseCry(ByVal DTF As String, ByVal dtt As String, ByVal sup As String, ByVal brcod As String, ByRef Dttbl As DataTable)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetPurchaseBillwiseCry(m_Constring, DTF, dtt, sup, brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            ' This follows the same flow as GetPurchaseBillwise but calls the service's Cry
            ' variant, and only its first table reaches the caller.
            Dttbl = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
End Class
End Namespace
