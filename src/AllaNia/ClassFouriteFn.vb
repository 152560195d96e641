' Reads favourite groups and their items from the remote data service and adds new groups, always
' against m_Constring. The read methods return table 0 through the ByRef Dt; on an exception they
' show the message and leave Dt unchanged. Only GetFavGroup sets Srv.Url. The other two methods
' reach m_URL only if GetFavGroup has already run on the same instance; otherwise they use the
' proxy's own default Url.
Namespace allaNia
Public Class ClassFouriteFn

    Private Srv As New DBService.DBService


    Public Sub GetFavGroup(ByRef Dt As DataTable)
        Dim Dset As New DataSet


        Try
            Srv.Url = m_URL
            Dset = Srv.fvGetfavgroup(m_Constring)

            Dt = Dset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Slno selects the group whose items are returned; the service takes it before the connection
    ''' string.
    ''' </summary>
    Public Sub GetFavItems(ByVal Slno As Integer, ByRef Dt As DataTable)
        Dim Dset As New DataSet
        Try
            Dset = Srv.fvGetfavitems(Slno, m_Constring)

            Dt = Dset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' There is no Try here, so service exceptions propagate. A False reply shows a message and
    ''' returns.
    ''' </summary>
    Public Sub Insertdata(ByVal Slno As Integer, ByVal Name As String, ByVal Det As String)
        Dim bool As Boolean
        bool = Srv.fbADD_Favgroup(Slno, Name, Det, m_Constring)

        If bool = False Then
            MessageBox.Show("not added")
            Exit Sub
        End If
    End Sub



End Class
End Namespace
