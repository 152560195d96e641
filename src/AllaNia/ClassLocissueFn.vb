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

    ''' <summary>The next location issue number of the branch.</summary>
    Public Function GetLocissueVouno(ByVal Brcod As String) As Double
        Srv.Url = m_URL
        Return Srv.fvGetLastlocissueVou(m_Constring, Brcod) + 1
    End Function

    ''' <summary>Saves the issue; Vno receives its number (0 when it was not saved).</summary>
    Public Sub AddLocissue(ByVal Locdata As ClassLocIssue, ByVal Edit As Integer)
        Srv.Url = m_URL
        Locdata.Vno = Srv.fbAddLOCISSUE(Locdata.Vno, m_Constring, Locdata.Orddet, Locdata.Locno, Locdata.Rc, Format(Locdata.Bdt, "yyyy-MM-dd"), Locdata.Brcod, Edit, "SERVICE_USER", "SERVICE_PASSWORD")
    End Sub

    ''' <summary>Loads issue Vn of the branch into Locdata (Exists tells whether there is one); Dt receives its lines.</summary>
    Public Sub GetLocissue(ByVal Vn As Double, ByVal Brcod As String, ByVal Locdata As ClassLocIssue, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim dts As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetLOCISSUED(m_Constring, Vn, Brcod, dts, "SERVICE_USER", "SERVICE_PASSWORD")
            Locdata.Exists = ds.Tables(0).Rows.Count > 0
            If Locdata.Exists Then
                With ds.Tables(0).Rows(0)
                    Locdata.Vno = rnull(.Item("LH_VN"))
                    Locdata.Bdt = .Item("LH_DT")
                    Locdata.Locno = RnullS(.Item("LH_LOCNO"))
                    Locdata.Locid = rnull(.Item("LH_LOCID"))
                    Locdata.LocDes = RnullS(.Item("L_DES"))
                    Locdata.Rc = RnullS(.Item("LH_RC"))
                    Locdata.Rmnm = RnullS(.Item("RM_NM"))
                    Locdata.Uflg = rnull(.Item("LH_UFLG"))
                End With
            End If
            Dt = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>Moves the saved issue's stock to its location. Returns the service's answer.</summary>
    Public Function UpdateLocissue(ByVal Locdata As ClassLocIssue) As String
        Srv.Url = m_URL
        Return Srv.fsUpdatelocissue(m_Constring, Format(Locdata.Bdt, "yyyy-MM-dd"), Locdata.Brcod, Locdata.Vno, m_LogedinUser, "SERVICE_USER", "SERVICE_PASSWORD")
    End Function
End Class
End Namespace
