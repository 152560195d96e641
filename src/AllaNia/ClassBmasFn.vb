Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Bank master calls for ClassBmas (B_COD/B_NM). Not the branch master, which ClassBrmasFn serves.
''' </summary>
Public Class ClassBmasFn

    Public Sub Add_Bank(ByVal tblDataObj As ClassBmas, ByVal Srv As DBService.DBService)
        Dim x As New XmlSerializer(GetType(ClassBmas))
        Dim strm As New StringWriter
        Dim b As Boolean
        x.Serialize(strm, tblDataObj)
        strm.Close()
        Srv.Url = m_URL
        b = Srv.fbADD_BANK(strm.ToString(), m_Constring)
        If b = False Then
            MessageBox.Show("not added")
        End If
    End Sub

    ''' <summary>
    ''' Only the first row is read. On an exception Bdata keeps its earlier values, B_Exists
    ''' included.
    ''' </summary>
    Public Sub Get_Bank(ByVal Bcod As String, ByVal Bdata As ClassBmas, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGET_BANK(m_Constring, Bcod)
            If ds.Tables(0).Rows.Count > 0 Then
                Bdata.B_id = rnull(ds.Tables(0).Rows(0)("b_id"))
                Bdata.B_COD = Trim(RnullS(ds.Tables(0).Rows(0)("b_cod")))
                Bdata.B_NM = Trim(RnullS(ds.Tables(0).Rows(0)("b_nm")))
                Bdata.B_Exists = True
            Else
                Bdata.B_Exists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' True only when the service answers 1.
    ''' </summary>
    Public Function Del_BANK(ByVal Cod As String, ByVal Srv As DBService.DBService) As Boolean
        Dim a As Integer
        Srv.Url = m_URL
        a = Srv.fiDEL_BANK(m_Constring, Cod)
        If a = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
End Namespace
