' Stand-in for the DBService web service: the web methods of the job import: Job Import
' Stock In (JobImport: GETJOBPENDINGCONVERT, fsUpdateJOBIMPORT) and Job Import Stock Out
' (JobImportOutward: GETJOBPENDINGIMPORTDETAIL, fsUpdateJOBIMPORTOUTWARD), over the tables of
' sql/accounts.JobImport.sql.
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>The stock-in lines not yet converted, with the party's and the item's names.</summary>
    Public Function GETJOBPENDINGCONVERT(ByVal PWD As String) As DataSet
        Return GetDataSet(PWD, "select AP_VN, AP_DT, AP_SLNO, AC_NM, AP_PMCOD, AP_PMID, PM_HNM, AP_ACCOD, AP_ACID, AP_PURITY, AP_INQTY, AP_AQTY, " &
            "AP_QTY100, AP_USR, AP_ID from jobimportpending left join acmas on ap_accod = ac_cod left join promas on ap_pmcod = pm_cod " &
            "where ap_flg = @flg order by ap_dt, ap_vn, ap_slno", "flg", 0)
    End Function

    ''' <summary>The stock-out lines not yet converted, with the party's and the item's names.</summary>
    Public Function GETJOBPENDINGIMPORTDETAIL(ByVal PWD As String) As DataSet
        Return GetDataSet(PWD, "select AD_VN, AD_DT, AD_SLNO, AC_NM, AD_PMCOD, AD_PMID, PM_HNM, AD_ACCOD, AD_ACID, AD_QTY, AD_USR, AD_ID " &
            "from jobimportdetail left join acmas on ad_accod = ac_cod left join promas on ad_pmcod = pm_cod " &
            "where ad_flg = @flg order by ad_dt, ad_vn, ad_slno", "flg", 0)
    End Function

    ''' <summary>
    ''' Marks the ticked rows (Sel true) of the DataTable.WriteXml document Orddet converted on date
    ''' Dt by Usr in branch BRCOD. Answers "1", or the error.
    ''' </summary>
    Public Function fsUpdateJOBIMPORT(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String,
                                      ByVal wusr As String, ByVal wpwd As String) As String
        Return ConvertJobImport(sCons, "update jobimportpending set ap_flg = 1, ap_cvdt = @dt, ap_cvusr = @usr, ap_brcod = coalesce(nullif(@br, ''), ap_brcod) " &
            "where ap_id = @id and ap_flg = 0", "AP_ID", Usr, Dt, Orddet, BRCOD)
    End Function

    ''' <summary>As fsUpdateJOBIMPORT, for the stock-out lines.</summary>
    Public Function fsUpdateJOBIMPORTOUTWARD(ByVal sCons As String, ByVal Usr As String, ByVal Dt As String, ByVal Orddet As String, ByVal BRCOD As String,
                                             ByVal wusr As String, ByVal wpwd As String) As String
        Return ConvertJobImport(sCons, "update jobimportdetail set ad_flg = 1, ad_cvdt = @dt, ad_cvusr = @usr, ad_brcod = coalesce(nullif(@br, ''), ad_brcod) " &
            "where ad_id = @id and ad_flg = 0", "AD_ID", Usr, Dt, Orddet, BRCOD)
    End Function

    Private Function ConvertJobImport(ByVal sCons As String, ByVal Sql As String, ByVal IdCol As String, ByVal Usr As String, ByVal Dt As String,
                                      ByVal Orddet As String, ByVal BRCOD As String) As String
        Try
            Dim Rows As List(Of XmlData) = TableRows(Orddet)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    For Each X As XmlData In Rows
                        If LCase(Trim(X.Text("Sel"))) <> "true" Then Continue For
                        Run(Cn, Sql, "dt", JobDate(Dt), "usr", Trim(Usr), "br", Trim(BRCOD), "id", CLng(X.Num(IdCol)))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Class
End Namespace
