Namespace allaNia
''' <summary>
''' Job master (CJM_* fields). The job screens build the saved row themselves as XML in CJM_XDET.
''' </summary>
<Serializable()> _
Public Class Classjobmas
    Public Property CJM_ID As Integer
    Public Property CJM_NO As String
    Public Property CJM_DT As Date
    Public Property CJM_ACCOD As String
    Public Property CJM_ACID As Double
    Public Property CJM_RMCOD As String
    Public Property CJM_RMID As Double
    Public Property CJM_PMCOD As String
    Public Property CJM_DES As String
    Public Property CJM_DES2 As String
    Public Property CJM_QTY As String
    Public Property CJM_RATE As Double
    Public Property CJM_LPO As String
    Public Property CJM_LPODT As Date
    Public Property CJM_BRCOD As String
    Public Property CJM_BRID As Double
    Public Property CJM_USR As String
    Public Property CJM_FLG As String
    Public Property CJM_XDET As String
    Public Property JmExists As Boolean
End Class

''' <summary>
''' Job master calls for Classjobmas. Keeps its own service instance and points it at m_URL on
''' every call.
''' </summary>
Public Class ClassJobmasFn
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Only the first row is read. On an exception Jobdata keeps its earlier values, JmExists
    ''' included.
    ''' </summary>
    Public Sub GetJobmas(ByVal Jobno As String, ByVal Brcod As String, ByVal Jobdata As Classjobmas)
        Dim ds As New DataSet
        Dim Dr As DataRow
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetJOBMAS(m_Constring, Jobno, Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                Dr = ds.Tables(0).Rows(0)
                Jobdata.CJM_ID = CInt(rnull(Dr("jm_id")))
                Jobdata.CJM_NO = RnullS(Dr("jm_no"))
                Jobdata.CJM_DT = Rnulld(Dr("jm_dt"))
                Jobdata.CJM_ACCOD = RnullS(Dr("jm_accod"))
                Jobdata.CJM_ACID = rnull(Dr("jm_acid"))
                Jobdata.CJM_RMCOD = RnullS(Dr("jm_rmcod"))
                Jobdata.CJM_RMID = rnull(Dr("jm_rmid"))
                Jobdata.CJM_PMCOD = RnullS(Dr("jm_pmcod"))
                Jobdata.CJM_DES = RnullS(Dr("jm_des"))
                Jobdata.CJM_DES2 = RnullS(Dr("jm_des2"))
                Jobdata.CJM_QTY = RnullS(Dr("jm_qty"))
                Jobdata.CJM_RATE = rnull(Dr("jm_rate"))
                Jobdata.CJM_LPO = RnullS(Dr("jm_lpo"))
                Jobdata.CJM_LPODT = Rnulld(Dr("jm_lpodt"))
                Jobdata.CJM_BRCOD = RnullS(Dr("jm_brcod"))
                Jobdata.CJM_BRID = rnull(Dr("jm_brid"))
                Jobdata.CJM_USR = RnullS(Dr("jm_usr"))
                Jobdata.CJM_FLG = RnullS(Dr("jm_flg"))
                Jobdata.JmExists = True
            Else
                Jobdata.JmExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the job row in Xdet. Returns the service's answer: "JOBNO" followed by the job number
    ''' when saved, otherwise the error text.
    ''' </summary>
    Public Function AddjobmaS(ByVal Xdet As String, ByVal Editdata As Integer, ByVal Brcod As String, ByVal Jobno As String) As String
        Srv.Url = m_URL
        Return Srv.fSADDJOBMASXML(Xdet, m_Constring, Editdata, Jobno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
    End Function
End Class
End Namespace
