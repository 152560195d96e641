' Loads one customer record from the remote data service into a ClassCustomer supplied by the
' caller. GetCusmas first picks the lookup: by mobile number when Mob is non-empty, otherwise by
' code and type. In both cases it points the shared Srv proxy at m_URL and queries with
' m_InvConstring. It then copies the first returned row's columns into the object and sets
' Cuexists.
Namespace allaNia
Public Class ClassCustomerFn
    Private Srv As New DBService.DBService


    ''' <summary>
    ''' The code that is found comes back through Cusdata.Cucode; Cucod is only read.
    ''' </summary>
    Public Sub GetCusmas(ByRef Cucod As String, ByVal Cusdata As ClassCustomer, Optional ByVal Type As String = "", Optional ByVal Mob As String = "")
        Dim Dset As New DataSet
        Try
            ' A mobile number takes precedence. When both Mob and Cucod are supplied, Cucod and
            ' Type are ignored.
            If Mob <> "" Then
                Srv.Url = m_URL
                Dset = Srv.fvGetCusmasMob(m_InvConstring, Mob, "svc_user", "YOUR_SERVICE_PASSWORD")
            Else
                Srv.Url = m_URL
                Dset = Srv.fvGetCusmas(m_InvConstring, Cucod, Type, "svc_user", "YOUR_SERVICE_PASSWORD")
            End If


            ' Only row 0 is used, and any further matches are ignored. An empty table sets
            ' Cuexists to False and changes no other property.
            If Dset.Tables(0).Rows.Count > 0 Then
                Cusdata.Cucode = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_code")))
                ' CInt rounds a .5 value to the even integer, so 2.5 becomes 2 and 3.5 becomes 4.
                ' A non-numeric value throws, and the catch below leaves the properties assigned
                ' so far in place.
                Cusdata.CuType = CInt(rnull(Dset.Tables(0).Rows(0)("cu_Btyp")))
                Cusdata.CuNM = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_name")))
                Cusdata.CuAD3 = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_ad3")))
                Cusdata.CuAd1 = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_ad1")))
                Cusdata.Cuad2 = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_ad2")))
                Cusdata.CuIdno = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_idno")))
                Cusdata.CuFax = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_fax")))
                Cusdata.CuTin = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_tin")))
                Cusdata.CuEMAIL = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_email")))
                Cusdata.CuPHONE = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_ph")))
                Cusdata.CuMob = Trim(RnullS(Dset.Tables(0).Rows(0)("cu_mobile")))
                Cusdata.CuInvLimit = rnull(Dset.Tables(0).Rows(0)("Cu_Lim"))
                Cusdata.CuPoint = rnull(Dset.Tables(0).Rows(0)("Cu_point"))
                Cusdata.Ftyp = CInt(rnull(Dset.Tables(0).Rows(0)("Cu_ftyp")))
                Cusdata.Cuexists = True
            Else
                Cusdata.Cuexists = False
            End If
        Catch ex As Exception
            ' Any failure, including a result with no table 0, shows the message and returns.
            ' Cuexists then keeps its previous value.
            MessageBox.Show(ex.Message + Environment.NewLine)
            Exit Sub
        End Try
    End Sub

End Class
End Namespace
