Imports allaNia.DBService.DBService
Namespace allaNia
Public Class ClassStockReportfn
    ''' <summary>
    ''' A single proxy is created in New and shared by every method. Each method first sets its Url
    ''' to m_URL.
    ''' </summary>
    Dim Srv As DBService.DBService

    Sub New()
        Srv = New DBService.DBService
    End Sub


    ''' <summary>
    ''' Dttbl receives the first table of the report list for Opt, read through m_InvConstring. On
    ''' failure the message is shown and Dttbl keeps its earlier value.
    ''' </summary>
    Sub GetList(ByVal Opt As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetRPTLIST(m_InvConstring, Opt, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)


        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub


    Sub GetReport(ByVal Dtf As Date, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            ' The date goes as zero-padded "yyyy-MM-dd" text, together with a fixed service user
            ' and password pair.
            Dtset = Srv.fvGetBatchStock(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Opt, List, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

   

    ''' <summary>
    ''' Unlike the other reports it reads through m_Constring. It returns Nothing after showing the
    ''' message, so callers must test for Nothing before using the table. Brcod is ByRef but is only
    ''' read.
    ''' </summary>
    Function RPT_NonMove(ByRef Brcod As String, ByVal Grcod As String, ByVal FromDt As String, ByVal Opt As String) As DataTable
        Dim Dttbl As DataTable

        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvRPTNonMov(m_Constring, FromDt, Brcod, Grcod, Opt)
            Dttbl = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            Return Nothing
        End Try
        Return Dttbl
    End Function

    ''' <summary>
    ''' Dt, Dtf and Dtt are each sent in that order as "yyyy-MM-dd" text. Opt and List pass through
    ''' unchanged.
    ''' </summary>
    Sub GetStockStatement(Dt As Date, ByVal Dtf As Date, Dtt As Date, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetStockstatement(m_InvConstring, Format(Dt, "yyyy-MM-dd"), Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Opt, List, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same date and credential pattern as GetStockStatement, with the item Code in
    ''' place of List.
    ''' </summary>
    Sub GetStockMovement(Dt As Date, ByVal Dtf As Date, Dtt As Date, ByVal Opt As String, ByVal Code As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetStockMovement(m_InvConstring, Format(Dt, "yyyy-MM-dd"), Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Opt, Code, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    Sub GetStockLedger(Dt As Date, ByVal Dtf As Date, Dtt As Date, ByVal Code As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetStockLEDGER(m_InvConstring, Format(Dt, "yyyy-MM-dd"), Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Code, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub



    ''' <summary>
    ''' Dates are formatted with slashes ("yyyy/MM/dd") instead of dashes, and the call reads
    ''' through m_Constring rather than m_InvConstring.
    ''' </summary>
    Sub GetJobStockStatement(Dt As Date, ByVal Dtf As Date, Dtt As Date, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetjobStockstatement(m_Constring, Format(Dt, "yyyy/MM/dd"), Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Also uses slash dates. The service receives Sucod and Pmcod before Brcod, which differs from
    ''' the parameter order.
    ''' </summary>
    Sub GetJobStockledger(Dt As Date, ByVal Dtf As Date, Dtt As Date, ByVal Brcod As String, ByVal Sucod As String, ByVal Pmcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetjobStocksLEDGER(m_InvConstring, Format(Dt, "yyyy/MM/dd"), Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Sucod, Pmcod, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Sends a credential pair that differs from the one used by the other reports in this class.
    ''' </summary>
    Sub GetCancelledBills(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.GetCancelledBill(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_2")
            Dttbl = Dtset.Tables(0)


        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    Sub GetStockSum(ByVal Dtf As Date, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetStockSum(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Opt, List, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Dtf and Dtt are passed on as given, so the caller must format them. The service receives
    ''' Brcod before Opt and List.
    ''' </summary>
    Sub GetProdMovement(ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal List As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetProdmovement(m_InvConstring, Dtf, Dtt, Brcod, Opt, List, "SERVICE_USER", "SERVICE_PASSWORD")
            Dttbl = Dtset.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

End Class
End Namespace
