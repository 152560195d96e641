' Adds, reads and deletes DM records through the remote data service, always against m_Constring.
' Insertdata serializes a ClassDelmas to an XML string and passes the string whole to the service.
' GetDelMas copies the first matching row back into the caller's object. DeleteData reports
' success only when the service returns exactly one. Each call first sets the shared Srv proxy's
' Url to m_URL.
Imports System.Xml.Serialization
Imports System.IO

Namespace allaNia
Public Class ClassDelmasFn
    Private Srv As New DBService.DBService
    Public Sub Insertdata(ByVal RMlDataObj As ClassDelmas)
        Dim RMlserializer As New XmlSerializer(GetType(ClassDelmas))
        Dim RMlwriter As New StringWriter()
        RMlserializer.Serialize(RMlwriter, RMlDataObj)
        ' ToString still returns the collected text after Close, because StringWriter keeps its
        ' StringBuilder.
        RMlwriter.Close()
        Dim bool As Boolean
        Srv.Url = m_URL
        ' There is no Try here. A serialization or service exception propagates to the caller,
        ' while a False reply only shows a message.
        bool = Srv.fbAddDELMAS(RMlwriter.ToString, m_Constring, "svc_user", "YOUR_SERVICE_PASSWORD")
        If bool = False Then
            MessageBox.Show("not added")
            Exit Sub
        End If
    End Sub

    Public Sub GetDelMas(ByRef Cucod As String, ByVal RMldata As ClassDelmas)
        Dim Dset As New DataSet
        Try
            Srv.Url = m_URL
            Dset = Srv.fvGetDelmas(m_Constring, Cucod, "svc_user", "YOUR_SERVICE_PASSWORD")

            ' Only the first row is read. When no row is found, DMEXIST becomes False and the
            ' other properties keep their earlier values.
            If Dset.Tables(0).Rows.Count > 0 Then
                RMldata.DMCOD = RnullS((Dset.Tables(0).Rows(0)("dM_cod")))
                RMldata.DMNM = RnullS((Dset.Tables(0).Rows(0)("DM_nm")))
                RMldata.DMMOB = RnullS((Dset.Tables(0).Rows(0)("DM_mob")))
                RMldata.DMID = rnull((Dset.Tables(0).Rows(0)("dM_id")))
                RMldata.DMEXIST = True
            Else
                RMldata.DMEXIST = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub
    Function DeleteData(ByVal Cucod As String) As Boolean

        Srv.Url = m_URL
        Dim result As Integer = Srv.fiDeleteDelMas(m_Constring, Cucod, "svc_user", "YOUR_SERVICE_PASSWORD")
        ' Any other count returns False, including 0 for no match or 2 for several rows.
        If result = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
End Namespace
