Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Billing calls for ClassBilling (sales, transfer, DC, job, quotation and RFP bills, sales
''' returns, home delivery). Keeps its own service instance and points it at m_URL on every call.
''' The Update methods send ClassBilling as XML. The service answers with the saved bill number,
''' or with a text starting with Error; the number goes to Billno and the text to the caller's
''' message argument, with Billno left blank.
''' </summary>
Public Class ClassBillingFn
    ''' <summary>
    ''' Shared by every method of one ClassBillingFn object; each call resets its Url to m_URL
    ''' first.
    ''' </summary>
    Private Srv As New DBService.DBService

    Public Sub UpdateOFFERBill(ByVal Billdata As ClassBilling, ByRef ErrMsg As String)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Dim Rslt As String
        ' Serialization runs before the Try, so a failure there reaches the caller instead of
        ' ErrMsg.
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' The bill date goes as yyyy-MM-dd text. The posting routines are named by prefixing
            ' m_sAcbase, so "ACC" gives "ACC.dbo.get_savou". m_Incl passes through Val, so
            ' non-numeric text becomes 0. The detail strings are sent alongside the serialized
            ' bill.
            Rslt = Srv.fsUpdateOfferBill(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), m_LogedinUser, m_IDecpos, m_sAcbase & ".dbo.get_savou", m_sAcbase & ".dbo.add_ledger", Val(m_Incl), Billdata.Orddet, Billdata.Paydet, Billdata.Offerdet, Billdata.AddLessDet, "SERVICE_USER", "SERVICE_PASSWORD")
            ' ErrMsg is set only on failure and keeps whatever the caller passed in on success, so
            ' callers should test Billno, not ErrMsg.
            If Mid(Rslt, 1, 5) = "Error" Then
                Billdata.Billno = ""
                ErrMsg = Rslt
            Else
                ' The service's bill number is trimmed before it is stored.
                Billdata.Billno = Trim(Rslt)
            End If
        Catch ex As Exception
            ' An exception is handled like an Error answer: Billno is blank and the message goes
            ' to ErrMsg.
            Billdata.Billno = ""
            ErrMsg = ex.Message
        End Try
    End Sub

    Public Sub UpdateJOBBill(ByVal Billdata As ClassBilling, ByRef ErrMsg As String)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Dim Rslt As String
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' Same arguments as the offer bill, including the offer and add/less details, sent to
            ' the job bill call.
            Rslt = Srv.fsUpdateJOBBill(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), m_LogedinUser, m_IDecpos, m_sAcbase & ".dbo.get_savou", m_sAcbase & ".dbo.add_ledger", Val(m_Incl), Billdata.Orddet, Billdata.Paydet, Billdata.Offerdet, Billdata.AddLessDet, "SERVICE_USER", "SERVICE_PASSWORD")
            If Mid(Rslt, 1, 5) = "Error" Then
                Billdata.Billno = ""
                ErrMsg = Rslt
            Else
                Billdata.Billno = Trim(Rslt)
            End If
        Catch ex As Exception
            Billdata.Billno = ""
            ErrMsg = ex.Message
        End Try
    End Sub

    Public Sub UpdateTFRBill(ByVal Billdata As ClassBilling, ByRef ErrMsg As String)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Dim Rslt As String
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' Transfer bills send only the order and payment details, with no offer or add/less
            ' detail.
            Rslt = Srv.fsUpdateTFRBill(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), m_LogedinUser, m_IDecpos, m_sAcbase & ".dbo.get_savou", m_sAcbase & ".dbo.add_ledger", Val(m_Incl), Billdata.Orddet, Billdata.Paydet, "SERVICE_USER", "SERVICE_PASSWORD")
            If Mid(Rslt, 1, 5) = "Error" Then
                Billdata.Billno = ""
                ErrMsg = Rslt
            Else
                Billdata.Billno = Trim(Rslt)
            End If
        Catch ex As Exception
            Billdata.Billno = ""
            ErrMsg = ex.Message
        End Try
    End Sub

    Public Sub UpdateJOBISSUE(ByVal Billdata As ClassBilling, ByRef ErrMsg As String)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Dim Rslt As String
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' The job issue sends no posting routine names and no payment detail, only the order
            ' detail.
            Rslt = Srv.fsUpdateJOBISSUE(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), m_LogedinUser, m_IDecpos, Val(m_Incl), Billdata.Orddet, "SERVICE_USER", "SERVICE_PASSWORD")
            If Mid(Rslt, 1, 5) = "Error" Then
                Billdata.Billno = ""
                ErrMsg = Rslt
            Else
                Billdata.Billno = Trim(Rslt)
            End If
        Catch ex As Exception
            Billdata.Billno = ""
            ErrMsg = ex.Message
        End Try
    End Sub

    Public Sub UpdateQUOTE(ByVal Billdata As ClassBilling, ByRef ErrMsg As String)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Dim Rslt As String
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' Quotations send the order and add/less details and no posting routine names.
            Rslt = Srv.fsUpdateQUOTE(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), m_LogedinUser, m_IDecpos, Val(m_Incl), Billdata.Orddet, Billdata.AddLessDet, "SERVICE_USER", "SERVICE_PASSWORD")
            If Mid(Rslt, 1, 5) = "Error" Then
                Billdata.Billno = ""
                ErrMsg = Rslt
            Else
                Billdata.Billno = Trim(Rslt)
            End If
        Catch ex As Exception
            Billdata.Billno = ""
            ErrMsg = ex.Message
        End Try
    End Sub

    Public Sub UpdateSalesreturn(ByVal Billdata As ClassBilling, ByRef ErrMsg As String)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Dim Rslt As String
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' Sales returns use get_srvou in place of get_savou, send Refdt after the bill date,
            ' and pass no m_Incl value.
            Rslt = Srv.fsUpdateSalesreturn(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), Billdata.Refdt, m_LogedinUser, m_IDecpos, m_sAcbase & ".dbo.get_srvou", m_sAcbase & ".dbo.add_ledger", Billdata.Orddet, "SERVICE_USER", "SERVICE_PASSWORD")
            If Mid(Rslt, 1, 5) = "Error" Then
                Billdata.Billno = ""
                ErrMsg = Rslt
            Else
                Billdata.Billno = Trim(Rslt)
            End If
        Catch ex As Exception
            Billdata.Billno = ""
            ErrMsg = ex.Message
        End Try
    End Sub

    Public Sub UpdateDCRETURN(ByVal Billdata As ClassBilling, ByRef ErrMsg As String)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Dim Rslt As String
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' DC returns send the bill with only the order detail and no posting routines.
            Rslt = Srv.fsUpdateDCreturn(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), m_LogedinUser, m_IDecpos, Billdata.Orddet, "SERVICE_USER", "SERVICE_PASSWORD")
            If Mid(Rslt, 1, 5) = "Error" Then
                Billdata.Billno = ""
                ErrMsg = Rslt
            Else
                Billdata.Billno = Trim(Rslt)
            End If
        Catch ex As Exception
            Billdata.Billno = ""
            ErrMsg = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Ds receives the service's answer rows (id, errmsg); an id of 0 marks a failure.
    ''' </summary>
    Public Sub UpdateRFP(ByVal Billdata As ClassBilling, ByRef Ds As DataSet)
        Dim Ser As New XmlSerializer(GetType(ClassBilling))
        Dim Sw As New StringWriter()
        Dim Ts As String
        Ser.Serialize(Sw, Billdata)
        Sw.Close()
        Ts = Sw.ToString
        Try
            Srv.Url = m_URL
            ' On an exception the message is shown here and Ds keeps what the caller passed in, so
            ' callers must check it before reading rows.
            Ds = Srv.fsUpdateRFP(Ts, m_Constring, Format(Billdata.BillDate, "yyyy-MM-dd"), m_LogedinUser, m_IDecpos, Billdata.Orddet, Billdata.Paydet, "SERVICE_USER", "SERVICE_PASSWORD")
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Function CancelBill(ByVal Billdata As ClassBilling, ByVal Usr As String, ByVal Brcod As String) As String
        Srv.Url = m_URL
        ' The bill type goes as text through CStr. The service's answer is returned as it is, for
        ' the caller to interpret.
        Return Srv.fsCancelBill(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Brcod, Usr, Billdata.Salid, Format(Billdata.BillDate, "yyyy-MM-dd"), m_sAcbase, "SERVICE_USER", "SERVICE_PASSWORD")
    End Function

    Public Function CancelTFRBill(ByVal Billdata As ClassBilling, ByVal Usr As String, ByVal Brcod As String) As String
        Srv.Url = m_URL
        ' Same arguments as CancelBill, sent to the transfer cancel call.
        Return Srv.fsCancelTFRBill(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Brcod, Usr, Billdata.Salid, Format(Billdata.BillDate, "yyyy-MM-dd"), m_sAcbase, "SERVICE_USER", "SERVICE_PASSWORD")
    End Function

    Public Function CancelRFP(ByVal Billdata As ClassBilling, ByVal Usr As String, ByVal Brcod As String) As String
        Srv.Url = m_URL
        ' The RFP cancel sends no bill type and no m_sAcbase.
        Return Srv.fsCancelRFP(m_Constring, Billdata.Billno, Brcod, Usr, Billdata.Salid, Format(Billdata.BillDate, "yyyy-MM-dd"), "SERVICE_USER", "SERVICE_PASSWORD")
    End Function

    Public Function CancelSalesreturn(ByVal Billdata As ClassBilling, ByVal Usr As String) As String
        Srv.Url = m_URL
        ' Unlike the other cancel calls, the branch comes from Billdata.Brcod instead of a
        ' parameter.
        Return Srv.fsCancelSalesReturn(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Billdata.Brcod, Usr, Billdata.Salid, Format(Billdata.BillDate, "yyyy-MM-dd"), m_sAcbase, "SERVICE_USER", "SERVICE_PASSWORD")
    End Function

    ''' <summary>
    ''' Copies the head columns of a bill's first row. sh_dt has no null guard, so a DBNull throws
    ''' and the caller's Catch shows the message.
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Billdata As ClassBilling)
        Billdata.BillDate = Dr("sh_dt")
        ' Ids and amounts go through rnull and names through RnullS; only the date column is read
        ' directly.
        Billdata.Salid = rnull(Dr("sh_id"))
        Billdata.Cuname = RnullS(Dr("sh_cunm"))
        Billdata.Crcode = RnullS(Dr("sh_crcode"))
        Billdata.Tot = rnull(Dr("sh_tot"))
        Billdata.Taxamt = rnull(Dr("sh_taxamt"))
        Billdata.Netamt = rnull(Dr("sh_netamt"))
    End Sub

    Public Sub GetBillHead(ByVal Billdata As ClassBilling, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' On an exception the message is shown and BillExists keeps its earlier value, so a
            ' reused object can still say True.
            ds = Srv.fvGetBillHead(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Billdata)
                Billdata.BillExists = True
            Else
                Billdata.BillExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetTFRBillHead(ByVal Billdata As ClassBilling, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Same flow as GetBillHead for transfer bills; both fill the object through FillHead.
            ds = Srv.fvGetTFRBillHead(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Billdata)
                Billdata.BillExists = True
            Else
                Billdata.BillExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetSretHead(ByVal Billdata As ClassBilling)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' The branch comes from Billdata.Brcod, so callers must set it before the call.
            ds = Srv.fvGetSretHead(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Billdata.Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Billdata)
                Billdata.BillExists = True
            Else
                Billdata.BillExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetBillHeadPOS(ByVal Billdata As ClassBilling)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' The POS head lookup also reads Billdata.Brcod, and sends fewer arguments than the
            ' other head lookups.
            ds = Srv.fvGetBillHeadPOS(m_Constring, Billdata.Billno, CStr(Billdata.Billtype), Billdata.Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Billdata)
                Billdata.BillExists = True
            Else
                Billdata.BillExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Looks for an invoice already made against the order number in Billdata.Orderno. When one
    ''' exists, BillExists is set and Billno holds the invoice number.
    ''' </summary>
    Public Sub CHECK_LPO(ByVal Billdata As ClassBilling, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Only the first matching invoice's number is taken into Billno.
            ds = Srv.CHECK_LPO(m_Constring, Billdata.Orderno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                Billdata.Billno = RnullS(ds.Tables(0).Rows(0)("sh_billno"))
                Billdata.BillExists = True
            Else
                Billdata.BillExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Function RPT_BILL(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ' The report calls have no Try: a service exception, or an answer without a table, reaches
        ' the caller.
        ds = Srv.fvRptbill(m_Constring, Billno, Brcod, Typ, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    Public Function RPT_BILLPAY(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ' The POS payment report uses the same bill number, branch and type as RPT_BILL.
        ds = Srv.fvRptbill_PayPOS(m_Constring, Billno, Brcod, Typ)
        Return ds.Tables(0)
    End Function

    Public Function RPT_TFRBILL(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptTFRbill(m_Constring, Billno, Brcod, Typ, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    Public Function RPT_BILLADDLESS(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptbillADDLESS(m_Constring, Billno, Brcod, Typ, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    Public Function RPT_BILLOFFER(ByVal Billno As String, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ' The offer report takes no type argument.
        ds = Srv.fvRptbillOFFER(m_Constring, Billno, Brcod)
        Return ds.Tables(0)
    End Function

    Public Function RPT_DCBILL(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptDCbill(m_Constring, Billno, Brcod, Typ, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    Public Function RPT_SALESRETURN(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptSalesreturn(m_Constring, Billno, Brcod, Typ, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    Public Function RPT_DCRETURN(ByVal Billno As String, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptDCRETURN(m_Constring, Billno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    Public Function RPT_OUTWARD(ByVal Billno As String, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptJOBOUTWARD(m_Constring, Billno, Brcod)
        Return ds.Tables(0)
    End Function

    Public Function RPT_RFP(ByVal Billno As String, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptRFP(m_Constring, Billno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' The bill lines are returned; a second table in the answer (the job issues) goes to IssueDt.
    ''' </summary>
    Public Function RPT_JOBBILL(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByRef IssueDt As DataTable) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptJOBbill(m_Constring, Billno, Brcod, Typ, "SERVICE_USER", "SERVICE_PASSWORD")
        ' When the answer holds one table, IssueDt is left as the caller passed it.
        If ds.Tables.Count > 1 Then IssueDt = ds.Tables(1)
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' The issue lines are returned; a second table in the answer (the customer address) goes to
    ''' AddrDt.
    ''' </summary>
    Public Function RPT_JOBISSUE(ByVal Billno As String, ByVal Brcod As String, ByRef AddrDt As DataTable) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptJOBISSUE(m_Constring, Billno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        ' When the answer holds one table, AddrDt is left as the caller passed it.
        If ds.Tables.Count > 1 Then AddrDt = ds.Tables(1)
        Return ds.Tables(0)
    End Function

    Public Sub GetStockshow(ByVal Pmcod As String, ByVal Opt As Integer, ByRef Dt As DataTable, ByVal Id As Double, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Dt is replaced only when the call succeeds. On failure the message is shown and the
            ' caller's table is kept; the following lookups behave the same way.
            ds = Srv.fvGetStockforbillingbranch(m_Constring, Pmcod, Opt, Id, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetStockshowFORPRODUCTION(ByVal Pmcod As String, ByVal Sucod As String, ByRef Dt As DataTable, ByVal Id As Double, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Production stock is filtered by Sucod in place of the option used by GetStockshow.
            ds = Srv.fvGetStockforProduction(m_Constring, Pmcod, Sucod, Id, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetWritegrid(ByVal Pmcod As String, ByVal Stid As Double, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetWritegridbill(m_Constring, Pmcod, Stid, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub Getsplratecode(ByRef Dt As DataTable, ByVal Brcod As String, ByVal Pmcod As String, ByVal BillDt As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' BillDt is passed on as the caller's text, with no reformatting.
            ds = Srv.fvGetSPLRATECODE(m_Constring, Brcod, Pmcod, BillDt, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetCusrate(ByRef Dt As DataTable, ByVal Pmid As Double, ByVal Cuid As Double)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Rates are looked up by product id and customer id, not by code.
            ds = Srv.fvGetCUSRATE(m_Constring, Pmid, Cuid, "SERVICE_USER", "SERVICE_PASSWORD")
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetBILLOFFER(ByRef Dt As DataTable, ByVal Orddet As String, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' The offers are found from the order detail text and the branch.
            ds = Srv.fvGetBilloffers(m_Constring, Orddet, Brcod)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub
    Public Sub Addvoid(ByVal Pmcod As String)
        Srv.Url = m_URL
        ' Sends the item code with the logged-in user and ComputerName.
        Srv.fbADD_VOID(Pmcod, m_LogedinUser, ComputerName, m_Constring)
    End Sub

    Public Sub GetMOBILE(ByVal Mob As String, ByVal Billdata As ClassBilling)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGET_MOBILE(m_Constring, Mob)
            If ds.Tables(0).Rows.Count > 0 Then
                ' Number and name are trimmed. MobileExists becomes False when no row is found and
                ' is left unchanged after an exception.
                Billdata.MobileNo = Trim(RnullS(ds.Tables(0).Rows(0)("mob_no")))
                Billdata.MobileNm = Trim(RnullS(ds.Tables(0).Rows(0)("mob_nm")))
                Billdata.MobileExists = True
            Else
                Billdata.MobileExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Records a payment against a bill and returns the service's reference number (0 when it
    ''' failed).
    ''' </summary>
    Public Function AddPAYMENT(ByVal Billno As String, ByVal Amt As Double, ByVal Cod As String, ByVal Usr As String) As Double
        Srv.Url = m_URL
        ' The payment is dated m_Date, the working date rather than the bill's date, and uses the
        ' global shift and counter.
        Return Srv.fbAddPayFROMBILL(Billno, Format(m_Date, "yyyy-MM-dd"), Amt, m_Constring, Cod, Usr, m_Shift, m_couid)
    End Function

    Public Function AddPAYMENTPOS(ByVal Billno As String, ByVal Amt As Double, ByVal Cod As String, ByVal Usr As String, ByVal Couid As Double) As Double
        Srv.Url = m_URL
        ' Same call as AddPAYMENT, with the counter id supplied by the caller instead of m_couid.
        Return Srv.fbAddPayFROMBILL(Billno, Format(m_Date, "yyyy-MM-dd"), Amt, m_Constring, Cod, Usr, m_Shift, Couid)
    End Function

    ''' <summary>
    ''' The amount of a sales return that can be set against a bill: the net amount of the return's
    ''' head, or 0 when there is no such return.
    ''' </summary>
    Public Function GET_SALESRETURNFORADJUST(ByVal Srno As String, ByVal Brcod As String, Optional ByVal Opt As Integer = 0) As Double
        Dim ds As New DataSet
        Srv.Url = m_URL
        ' Opt goes as the bill type text, so the default 0 sends "0". There is no Try, so
        ' exceptions reach the caller.
        ds = Srv.fvGetSretHead(m_Constring, Srno, CStr(Opt), Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        If ds.Tables(0).Rows.Count > 0 Then
            Return rnull(ds.Tables(0).Rows(0)("sh_netamt"))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' The amount of a redeem (Opt 1) or discount voucher (Opt 2) that can be set against a bill, or
    ''' 0 when there is none. The service looks the number up the same way for both.
    ''' </summary>
    Public Function GET_REDEEMEDFORADJUST(ByVal Redeemno As String, ByVal Brcod As String, Optional ByVal Opt As Integer = 0) As Double
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptredeem(m_Constring, Redeemno, Brcod)
        If ds.Tables(0).Rows.Count > 0 Then
            ' Reads rd_amt of the first row only.
            Return rnull(ds.Tables(0).Rows(0)("rd_amt"))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Loads the head of a home-delivery bill still to be paid: BillExists, Cuname and Netamt.
    ''' </summary>
    Public Sub GetHdBalance(ByVal Billno As String, ByVal Usr As String, ByVal Billdata As ClassBilling)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Looks up bill type "HD" in m_DefaultBranch, whatever branch the caller works in.
            ds = Srv.fvGetBillHead(m_Constring, Billno, "HD", m_DefaultBranch, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Billdata)
                Billdata.BillExists = True
            Else
                Billdata.BillExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Records the payment of a home-delivery bill. Returns "OK" when the service gave a reference
    ''' number, otherwise the text to show.
    ''' </summary>
    Public Function UpdateHD(ByVal Billdata As ClassBilling) As String
        Dim Refno As Double
        Try
            Srv.Url = m_URL
            ' Pays Billdata.CashPaid against the bill with code "HD", dated m_Date.
            Refno = Srv.fbAddPayFROMBILL(Billdata.Billno, Format(m_Date, "yyyy-MM-dd"), Billdata.CashPaid, m_Constring, "HD", m_LogedinUser, m_Shift, m_couid)
            ' A reference of 0 or less counts as not saved; an exception's message is returned
            ' instead of thrown.
            If Refno > 0 Then
                Return "OK"
            Else
                Return "Not Saved"
            End If
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Exchange codes ("#" codes at the till) have no lookup in the web service, so Dt comes back
    ''' empty and the caller keeps the code as typed.
    ''' </summary>
    Public Sub Getexchrate(ByVal Excod As Double, ByRef Dt As DataTable)
        ' A new table with no columns replaces whatever Dt held, so callers that check Rows.Count
        ' see 0.
        Dt = New DataTable
    End Sub
End Class
End Namespace
