' Fetches report tables through a DBService object that the caller passes in, or one created
' locally in GetImportPurchasereg. Each method that calls the service follows one sequence: set
' the service's Url to m_URL, call a single service function with a connection string, the filter
' values and usually two trailing literal strings, then return the first table of the resulting
' DataSet through the ByRef Dttbl. The class keeps no state of its own; it reads the shared m_URL,
' m_InvConstring and m_Constring. Exceptions never reach the caller: each method shows the
' exception message in a message box and returns with Dttbl unchanged.
Namespace allaNia
Public Class ClassPurchaseReportfn
    ''' <summary>
    ''' Dtf and Dtt are passed on as strings exactly as received, with no parsing or range check
    ''' here, so their format must be whatever the service function accepts. The call uses the
    ''' m_InvConstring connection string.
    ''' </summary>
    Public Sub GetPurchaseRetreg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            ' Setting Url changes the caller's own Srv object, and the change outlasts this call,
            ' so later calls on that object also go to m_URL.
            Srv.Url = m_URL
            ds = Srv.fvGetPurchaseRetreg(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            ' Only the first table is kept; any further tables in the DataSet are dropped. If the
            ' service returns a DataSet with no tables, Tables(0) throws, the catch shows the
            ' message, and Dttbl keeps the caller's value.
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            ' The exception ends here and the method returns normally. The only sign of failure is
            ' that Dttbl still holds its earlier value; for example, it stays Nothing if the
            ' caller cleared it before the call.
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetImportPurchaseregBillwiseDetailed(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' This call reads through m_Constring, unlike the purchase return register above,
            ' which uses m_InvConstring. Changing which string a method passes changes the data
            ' source for that report only.
            ds = Srv.fvGetimportPurchaseDetailed(m_Constring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try

    End Sub

    ''' <summary>
    ''' This method takes no Srv argument and builds its own DBService, so no caller's service
    ''' object is needed or modified. Like the detailed import report, it uses m_Constring.
    ''' </summary>
    Public Sub GetImportPurchasereg(ByVal Dtf As String, ByVal Dtt As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim Srv As New DBService.DBService
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetImportPurreg(m_Constring, Dtf, Dtt, Brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This passes the same argument order and the same trailing literal pair as GetPurchaseRetreg.
    ''' Only the service function differs.
    ''' </summary>
    Public Sub GetPurchasereg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetPurgchagereg(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' The Det register methods (sales, sales return, transfer, DC and quote) send just the
    ''' connection string, the two dates and brcod, with no trailing literal strings.
    ''' </summary>
    Public Sub GetDetSalreg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDetSalReg(m_InvConstring, Dtf, Dtt, brcod)
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub


    Public Sub GetDetSretreg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDetSretReg(m_InvConstring, Dtf, Dtt, brcod)
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Public Sub GetDetTfrreg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDetTFRReg(m_InvConstring, Dtf, Dtt, brcod)
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Public Sub GetDetDCreg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDetDCReg(m_InvConstring, Dtf, Dtt, brcod)
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' This takes a single date and no end date, so the service receives only Dtf and brcod after
    ''' the connection string.
    ''' </summary>
    Public Sub GetDifflistpost(ByVal Dtf As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.GetDiffListPOST(m_InvConstring, Dtf, brcod)
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Here the dates arrive as DateTime rather than strings. The service function takes brcod
    ''' before the dates, so argument order must follow that function, not the order of this
    ''' method's parameters. It also sends a different pair of trailing literal strings.
    ''' </summary>
    Public Sub Getupdatedlist(ByVal Dtf As DateTime, ByVal Dtt As DateTime, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetRPT_UPDATEDSTOCKLIST(m_InvConstring, brcod, Dtf, Dtt, "SERVICE_USER_2", "SERVICE_PASSWORD_2")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Public Sub GetDetQuotereg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDetQuoteReg(m_InvConstring, Dtf, Dtt, brcod)
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Same shape as the register calls: m_InvConstring, the date range, brcod and the common
    ''' trailing pair.
    ''' </summary>
    Public Sub GetDCPENDING(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDCPENDING(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This is the bill-wise counterpart of GetPurchasereg; it takes identical inputs and differs
    ''' only in the service function called.
    ''' </summary>
    Public Sub GetPurchaseregBillwise(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetPurgchageregBillwise(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetSretreg(ByVal Dtf As String, ByVal Dtt As String, ByVal Brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.GetSretReg(m_InvConstring, Dtf, Dtt, Brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Public Sub GetSalesReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetSalesreg(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This summary and the detailed version below both read through m_Constring and take the same
    ''' arguments. They differ only in the service function.
    ''' </summary>
    Public Sub Getproincexpsummary(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetProIncExpRegSummary(m_Constring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Public Sub Getproincexp(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetProIncExpReg(m_Constring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Public Sub GetTypewiseSalesReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetTypewiseSales(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub


    Public Sub GetDCReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDCreg(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' The job register also uses m_Constring, not the inventory connection string.
    ''' </summary>
    Public Sub GetJobReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetJOBreg(m_Constring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Opt is an Integer sent between Dtt and brcod. Its meaning is settled by the service
    ''' function, not here. This call uses the same trailing pair as Getupdatedlist.
    ''' </summary>
    Public Sub GetQuoteStatus(ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetQUOTSTATUS(m_InvConstring, Dtf, Dtt, Opt, brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_2")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' This has the same signature and argument order as GetQuoteStatus but calls a different
    ''' service function.
    ''' </summary>
    Public Sub GetTracking(ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetTracking(m_InvConstring, Dtf, Dtt, Opt, brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_2")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' The transfer register follows the standard pattern with m_InvConstring and the common
    ''' trailing pair.
    ''' </summary>
    Public Sub GetTfrReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetTfrreg(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Same inputs as the transfer register, but the rows come from a separate service function.
    ''' </summary>
    Public Sub GetUnUpdReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetUNUPDTFR(m_InvConstring, Dtf, Dtt, brcod, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Code is an extra filter string that goes to the service right after brcod.
    ''' </summary>
    Public Sub GetQuoteReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByVal Code As String, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetQuotreg(m_InvConstring, Dtf, Dtt, brcod, Code, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Here Opt comes after brcod, the reverse of GetQuoteStatus and GetTracking. Keep each
    ''' method's own order when editing either kind.
    ''' </summary>
    Public Sub GetSalesOrdReg(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByVal Opt As Integer, ByRef Dttbl As DataTable, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetSalesordreg(m_InvConstring, Dtf, Dtt, brcod, Opt, "SERVICE_USER_1", "SERVICE_PASSWORD_1")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetvatPurhead(ByVal Dtf As String, ByVal Dtt As String, ByRef Dttbl As DataTable)
        Dim ds As New DataSet
        Try
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetvatPurchasereg(ByVal Dtf As String, ByVal Dtt As String, ByRef Dttbl As DataTable)
        Dim ds As New DataSet
        Try
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' The detail methods fetch one record by the id shid, passed as Double. In their own
    ''' signatures Brcod follows the ByRef table, while the service call sends shid before Brcod.
    ''' They use another pair of trailing literal strings.
    ''' </summary>
    Public Sub GetPurchaseretregdet(ByVal shid As Double, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetPurchaseretregdet(m_InvConstring, shid, Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_3")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This is the purchase version of the detail lookup; apart from the service function it
    ''' matches the purchase return detail method above.
    ''' </summary>
    Public Sub GetPurchaseregdet(ByVal shid As Double, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetPurgchageregdet(m_InvConstring, shid, Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_3")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This is the sales detail lookup, with the same argument order and trailing pair as the other
    ''' detail methods.
    ''' </summary>
    Public Sub GetSalesregdet(ByVal shid As Double, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetSalregdet(m_InvConstring, shid, Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_3")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub


    ''' <summary>
    ''' This is the DC detail lookup; it is called in the same way as the other detail methods.
    ''' </summary>
    Public Sub GetDCregdet(ByVal shid As Double, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetDCregdet(m_InvConstring, shid, Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_3")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This is the transfer detail lookup, with the same argument order and trailing pair.
    ''' </summary>
    Public Sub GetTFRregdet(ByVal shid As Double, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetTFRregdet(m_InvConstring, shid, Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_3")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This is the quote detail lookup; shid and Brcod go to the service in the same order as the
    ''' other detail methods.
    ''' </summary>
    Public Sub GetQuoteregdet(ByVal shid As Double, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetQUOTEregdet(m_InvConstring, shid, Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_3")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' This is the sales return detail lookup and the last of the detail methods that share this
    ''' pattern.
    ''' </summary>
    Public Sub GetSretregdet(ByVal shid As Double, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetSretregdet(m_InvConstring, shid, Brcod, "SERVICE_USER_2", "SERVICE_PASSWORD_3")
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub


    Public Sub GetSalesManWise(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable)
        Dim ds As New DataSet
        Try
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetSalesSummary(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Usr As String, ByRef Dttbl As DataTable)

        Dim ds As New DataSet
        Try
            Dttbl = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

End Class
End Namespace
