' Stand-in for the DBService web service: the web methods that take SQL text from the client
' (fvGetAQUERY, fbUPDAquery, fvSrch, Exec) and the master lists named by procedure
' (fvGetMasterlist). The SQL stays as the client writes it; TSql.ToPg turns its T-SQL idioms into
' PostgreSQL.
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    Public Function fvGetAQUERY(ByVal sCons As String, ByVal Qry As String, ByVal USR As String, ByVal pwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return Fill(Cn, ToPg(Qry), Qry, New Object() {})
        End Using
    End Function

    Public Function fbUPDAquery(ByVal sC As String, ByVal Ts As String, ByVal Usr As String, ByVal pwd As String) As Boolean
        Try
            Using Cn As NpgsqlConnection = Connect(sC)
                Run(Cn, ToPg(Ts))
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbUPDAquery: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The search window's query (Search_FrmNew): base query, WHERE parts, LIKE, GROUP BY, ORDER BY.</summary>
    Public Function fvSrch(ByVal sConnStr As String, ByVal sQuery As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Return Fill(Cn, ToPg(sQuery), sQuery, New Object() {})
        End Using
    End Function

    ''' <summary>
    ''' Runs a batch from the client. Procedure definitions (CREATE/ALTER/DROP PROCEDURE) are not
    ''' run: the work of a procedure is done by the web method that the program calls for it. An
    ''' EXEC of a procedure that no web method does is refused. Backup's BACKUP DATABASE is a pg_dump
    ''' of the catalog (BackupCatalog). Group Patch's SET_MAINGC gives each account the main group
    ''' (ac_maingc) at the top of its group's chain (groupmas gr_und, "" at the top).
    ''' </summary>
    Public Sub Exec(ByVal Wusr As String, ByVal Wpwd As String, ByVal C As String, ByVal S As String)
        If Regex.IsMatch(S, "^\s*(create|alter|drop)\s+proc(edure)?\b", RegexOptions.IgnoreCase) Then Return
        If Regex.IsMatch(S, "^\s*backup\s+database\b", RegexOptions.IgnoreCase) Then BackupCatalog(S) : Return
        Dim M As Match = Regex.Match(S, "^\s*exec(ute)?\s+(\w+)", RegexOptions.IgnoreCase)
        If M.Success AndAlso UCase(M.Groups(2).Value) = "SET_MAINGC" Then
            Execute(C, "with recursive t(cod, main) as (select gr_cod, gr_cod from groupmas where coalesce(gr_und, '') = '' " &
                "union select g.gr_cod, t.main from groupmas g join t on g.gr_und = t.cod) update acmas set ac_maingc = t.main from t where t.cod = acmas.ac_gc")
            Return
        End If
        If M.Success Then Throw New NotSupportedException("Procedure " & M.Groups(2).Value & " is not served by this stand-in")
        Using Cn As NpgsqlConnection = Connect(C)
            Run(Cn, ToPg(S))
        End Using
    End Sub

    ''' <summary>Customer (rpt_cuslist), supplier (rpt_suplist) and account (rpt_aclist) lists for Cuslist, Suplist and Aclist.</summary>
    Public Function fvGetMasterlist(ByVal Scon As String, ByVal Proc As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim Untyp As String
        Select Case LCase(Trim(Proc))
            Case "rpt_cuslist" : Untyp = "SD"
            Case "rpt_suplist" : Untyp = "SC"
            Case "rpt_aclist" : Untyp = ""
            Case Else : Throw New NotSupportedException("Procedure " & Proc & " is not served by this stand-in")
        End Select
        Return GetDataSet(Scon, "select ac_cod as ""Code"", ac_nm as ""Name"", ac_pl as ""Place"", gr_nm as ""GroupName"", " &
            "ad_ad1 as ""Address1"", ad_ad2 as ""Address2"", ad_ad3 as ""Address3"", ad_ph as ""Phone"", ad_mail as ""Mail"", " &
            "ad_bank as ""Bank"", ad_branch as ""Branch"", ad_stno as ""RegNo"", ad_state as ""StateCode"", " &
            "coalesce(ad_crllimit, 0) as ""CreditLimit"", coalesce(ad_crp, 0) as ""CreditPeriod"", coalesce(ad_dis, 0) as ""Discount"", " &
            "ad_deatyp as ""DealerType"", ad_ftyp as ""InterState"", ad_rc as ""RepCode"" from acmas left join acaddress on ad_acid = ac_id " &
            "left join groupmas on gr_cod = ac_gc " &
            "where (@untyp = '' or ac_untyp = @untyp) order by ac_nm", "untyp", Untyp)
    End Function
End Class
End Namespace
