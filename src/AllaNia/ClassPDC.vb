' Copies one settings row from the database service into a ClassPDC object, and sends a ClassPDC
' back to the service to be stored. The caller passes in the DBService instance, and this code
' never sets its Url.
Namespace allaNia
<Serializable()> _
Public Class ClassPDC
    Public Property Bankcod As String
    Public Property BankId As Double
    Public Property Incod As String
    Public Property Inid As Double
    Public Property Outcod As String
    Public Property OUtid As Double
    Public Property PdcSetExist As Boolean

End Class

Public Class ClassPDCFn
    ''' <summary>
    ''' Only the first row of the first returned table is read. If an exception occurs, the message
    ''' is shown, pdcdata keeps any fields already copied, and PdcSetExist is left unchanged.
    ''' </summary>
    Public Sub GetPDCSETTING(ByRef Bankcod As String, ByVal pdcdata As ClassPDC, Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            ds = Srv.GetPDCSET(m_Constring, Bankcod)
            If ds.Tables(0).Rows.Count > 0 Then
                pdcdata.Bankcod = Trim(RnullS(ds.Tables(0).Rows(0).Item("pd_bnkcod")))
                pdcdata.BankId = rnull(ds.Tables(0).Rows(0).Item("pd_bnkid"))
                pdcdata.Incod = Trim(RnullS(ds.Tables(0).Rows(0).Item("pd_pdcincod")))
                pdcdata.Inid = rnull(ds.Tables(0).Rows(0).Item("pd_pdcinid"))
                pdcdata.Outcod = Trim(RnullS(ds.Tables(0).Rows(0).Item("pd_pdcoutcod")))
                pdcdata.OUtid = rnull(ds.Tables(0).Rows(0).Item("pd_pdcoutid"))
                pdcdata.PdcSetExist = True
            Else
                pdcdata.PdcSetExist = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
    End Sub
    Public Sub Add_pdcset(ByVal c As ClassPDC, Srv As DBService.DBService)
        Dim b As String
        b = Srv.ADD_PDCSET(m_Constring, c.Bankcod, c.BankId, c.Incod, c.Inid, c.Outcod, c.OUtid, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        ' The service signals success with the string "1". Any other reply is shown to the user,
        ' and exceptions from the call are not caught here.
        If b <> "1" Then
            MessageBox.Show("not added " & b)
        End If
    End Sub

End Class
End Namespace
