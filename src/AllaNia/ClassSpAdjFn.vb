Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Stock adjustment calls for ClassSpAdj (SalesReturn.vb). Keeps its own service instance and points
''' it at m_URL on every call.
''' </summary>
Public Class ClassSpAdjFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Dt receives the product's stock rows in the branch.
    ''' </summary>
    Public Sub Get_Spstock(ByVal Pmcod As String, ByVal Brcod As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetStockforADJ(m_Constring, Pmcod, Brcod)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Function Get_SPAdjcopy(ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvGETSpAdjCOPY(m_Constring, Brcod)
        Return ds.Tables(0)
    End Function

    Public Function RPT_SPAdj(ByVal Billno As String, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptSpAdj(m_Constring, Billno, Brcod)
        Return ds.Tables(0)
    End Function

    Public Function Get_stockid(ByVal Pmcod As String, ByVal Brcod As String, ByVal Id As Double) As Double
        Srv.Url = m_URL
        Return Srv.fdGetStockID(m_Constring, Pmcod, Brcod, Id)
    End Function

    ''' <summary>
    ''' Saves the voucher with its lines (Spdet); Sbhvn receives the voucher number the service gave.
    ''' </summary>
    Public Sub Insertdata(ByVal tblDataObj As ClassSpAdj)
        Dim x As New XmlSerializer(GetType(ClassSpAdj))
        Dim strm As New StringWriter
        x.Serialize(strm, tblDataObj)
        strm.Close()
        Srv.Url = m_URL
        tblDataObj.Sbhvn = Srv.fbAddSpAdjdet(strm.ToString(), tblDataObj.Spdet, m_Constring)
    End Sub

    Public Function GetVouno() As Double
        Srv.Url = m_URL
        Return Srv.fdGetSpAdjVou(m_Constring)
    End Function

    ''' <summary>
    ''' The voucher head goes into Spdata and its lines into Dt. sbh_dt has no null guard, so a
    ''' DBNull throws and the Catch shows the message.
    ''' </summary>
    Public Sub GetSpAdjDet(ByVal Vn As Double, ByVal Spdata As ClassSpAdj, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim RsDet As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetSpAdjTemp(m_Constring, Vn, RsDet)
            If ds.Tables(0).Rows.Count > 0 Then
                Spdata.Sbhvn = rnull(ds.Tables(0).Rows(0)("sbh_vn"))
                Spdata.Sbhbc = RnullS(ds.Tables(0).Rows(0)("sbh_bc"))
                Spdata.Sbdt = ds.Tables(0).Rows(0)("sbh_dt")
                Spdata.Sbhflg = RnullS(ds.Tables(0).Rows(0)("sbh_flg"))
                Spdata.Sbhstatus = CInt(rnull(ds.Tables(0).Rows(0)("sbh_status")))
                Spdata.SbhExists = True
            Else
                Spdata.SbhExists = False
            End If
            Dt = RsDet.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the voucher to stock. Billno receives the service's answer, the adjustment number used
    ''' for the report.
    ''' </summary>
    Public Sub UpdateSpAdj(ByVal Vn As Double, ByVal Brcod As String, ByVal Cons As String, ByVal Usr As String, ByVal Spdata As ClassSpAdj, ByVal Decpos As Integer)
        Srv.Url = m_URL
        Spdata.Billno = Srv.fDUpdSpAdj(Vn, Brcod, Cons, Usr, Decpos)
    End Sub
End Class
End Namespace
