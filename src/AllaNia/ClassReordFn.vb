Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Reorder, indent, local purchase order and customer-order calls for ClassReord. Keeps its own
''' service instance and points it at m_URL on every call. ClassReord goes to the service as XML,
''' with its lines in Tdet.
''' </summary>
Public Class ClassReordFn
    ''' <summary>
    ''' One service proxy is created per ClassReordFn and shared by every method. Each method sets
    ''' Url before its call, so a change to m_URL takes effect on the next call.
    ''' </summary>
    Private Srv As New DBService.DBService

    ''' <summary>
    ''' Copies the head columns of the first row; the lines stay in the row set the caller gets.
    ''' </summary>
    Private Sub FillHead(ByVal Dr As DataRow, ByVal Rctdata As ClassReord)
        ' Reads only the rh_ head columns. Callers pass row 0 and still hand the complete row set,
        ' head and lines together, back in Dt.
        Rctdata.Trhvn = rnull(Dr("rh_vn"))
        Rctdata.Trhbc = RnullS(Dr("rh_bc"))
        Rctdata.Trhbilldt = Rnulld(Dr("rh_dt"))
        Rctdata.Trhsucod = RnullS(Dr("rh_sucod"))
        Rctdata.TrhBillno = RnullS(Dr("rh_no"))
        Rctdata.Ref = RnullS(Dr("rh_ref"))
        Rctdata.Cperson = RnullS(Dr("rh_cperson"))
        Rctdata.Notes = RnullS(Dr("rh_notes"))
    End Sub

    Public Sub GetDcPendingforbilling(ByRef Dt As DataTable, ByVal Brcod As String, ByVal Cucod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetPENDINGDCFORBILLING(m_Constring, Brcod, Cucod)
            ' On an exception the assignment is skipped, so Dt keeps whatever the caller passed
            ' in. The error is only shown.
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetDcPendingDetailforbilling(ByRef Dt As DataTable, ByVal Id As Double)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Follows the same pattern as GetDcPendingforbilling, but selects by Id instead of
            ' branch and customer code.
            ds = Srv.fvGetPENDINGDCDETAILFORBILLING(m_Constring, Id)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetQtnPendingDetailforbilling(ByRef Dt As DataTable, ByVal Id As Double, ByVal Wono As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Id and Wono are sent together, so the lines returned depend on both values.
            ds = Srv.fvGetQTNPENDINGDETAILFORBILLING(m_Constring, Id, Wono)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetBrOrderPending(ByRef Dt As DataTable, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Only the branch code selects the pending customer orders. Service errors leave Dt
            ' unchanged.
            ds = Srv.fvGetBRCusOrdPending(m_Constring, Brcod)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetRptCusorder(ByVal Code As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Code is the only selector sent. On failure Dt keeps the caller's value.
            ds = Srv.fvGetrptcusord(m_Constring, Code)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetBrCusOrderDetSelected(ByVal Selected As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Selected is passed through as one string, unchanged.
            ds = Srv.fvGetBrcusordDetSelected(m_Constring, Selected)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetINDENTPending(ByRef Dt As DataTable, ByVal Brcod As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Uses the same pattern as GetBrOrderPending, for indents.
            ds = Srv.fvGetIndentPending(m_Constring, Brcod)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetTLPOPending(ByVal Brcod As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Uses the same pattern again, for pending purchase orders.
            ds = Srv.fvGetTLPOPending(m_Constring, Brcod)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try here, so service errors, and a reply without tables, propagate to the caller
    ''' instead of being shown.
    ''' </summary>
    Public Function GET_PENDINGLPODETAIL(ByVal No As Double, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvGetLPOPENDINGDETAIL(m_Constring, No, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function

    Public Sub Getreord(ByVal Vno As String, ByVal Brcod As String, ByVal Rctdata As ClassReord, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetreord(m_Constring, Brcod, Vno, "SERVICE_USER", "SERVICE_PASSWORD")
            ' The only existence test is Rows.Count > 0. The head is copied from the first row
            ' even when several rows come back.
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            ' Dt is assigned whether or not a row was found. On no match it receives the empty
            ' table rather than keeping its old contents.
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub Getreordforbilling(ByVal Vno As Double, ByVal Brcod As String, ByVal Rctdata As ClassReord, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Vno is passed as a Double here, while Getreord sends a string.
            ds = Srv.fvGetCUSORDERHeadforbilling(m_Constring, Vno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                ' Only this loader reads oh_id. The other loaders leave TrhOhid as it was.
                Rctdata.TrhOhid = rnull(ds.Tables(0).Rows(0)("oh_id"))
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetIndent(ByVal Vno As String, ByVal Brcod As String, ByVal Rctdata As ClassReord, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Vno goes before Brcod here, the reverse of the order in the fvGetreord call.
            ds = Srv.fvGetINDENT(m_Constring, Vno, Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetTLPO(ByVal Vno As String, ByVal Rctdata As ClassReord, ByVal Brcod As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' GetLPO makes this same service call. Here, though, the caller's branch is sent.
            ds = Srv.fvGetTLPO(m_Constring, Vno, Brcod)
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a purchase order by its number for the purchase screen. The service looks orders up by
    ''' number and branch, so the supplier code is not sent; the default branch is used.
    ''' </summary>
    Public Sub GetLPO(ByVal Ordno As String, ByVal Sucod As String, ByVal Rctdata As ClassReord, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Any order held under a branch other than m_DefaultBranch is not found, so TrhExists
            ' becomes False.
            ds = Srv.fvGetTLPO(m_Constring, Ordno, m_DefaultBranch)
            If ds.Tables(0).Rows.Count > 0 Then
                FillHead(ds.Tables(0).Rows(0), Rctdata)
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Function GetIndentvouno(ByVal Brcod As String) As String
        Srv.Url = m_URL
        ' Returns the service's value unchanged and handles no errors.
        Return Srv.fvGetLastINDENTVou(m_Constring, Brcod)
    End Function

    ''' <summary>
    ''' Builds the suggested indent lines for the period; Dt receives them.
    ''' </summary>
    Public Sub CreateINDENT(ByVal Brcod As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Range As Integer, ByVal Into As Double, ByVal Lev As Integer, ByVal Sup As String, ByRef Dt As DataTable, ByVal All As Integer, ByVal Dtf1 As String, ByVal Dtt1 As String, ByVal Dtf2 As String, ByVal Dtt2 As String, ByVal Cdtf As String, ByVal Cdtt As String, ByVal Dtf3 As String, ByVal Dtt3 As String, ByVal Dtf6 As String, ByVal Dtt6 As String, ByVal Dtf12 As String, ByVal Dtt12 As String, ByVal Opt As Integer, ByVal Code As String)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Dtf goes before Brcod in the service call, the opposite of this method's parameter
            ' order. The remaining arguments follow in the order received.
            ds = Srv.fvcreateINDENT(m_Constring, Dtf, Brcod, Dtt, Range, Into, Lev, Sup, All, Dtf1, Dtt1, Dtf2, Dtt2, Cdtf, Cdtt, Dtf3, Dtt3, Dtf6, Dtt6, Dtf12, Dtt12, Opt, Code)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the suggested purchase order lines for the period; Dt receives them.
    ''' </summary>
    Public Sub Createlpo(ByVal Brcod As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Range As Integer, ByVal Into As Double, ByVal Lev As Integer, ByVal Sup As String, ByRef Dt As DataTable, ByVal All As Integer, ByVal Dtf1 As String, ByVal Dtt1 As String, ByVal Dtf2 As String, ByVal Dtt2 As String, ByVal Cdtf As String, ByVal Cdtt As String, ByVal Dtf3 As String, ByVal Dtt3 As String, ByVal Dtf6 As String, ByVal Dtt6 As String, ByVal Dtf12 As String, ByVal Dtt12 As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sopt As Integer)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Uses the same argument order as fvcreateINDENT, with Sopt appended last.
            ds = Srv.fvcreateLPO(m_Constring, Dtf, Brcod, Dtt, Range, Into, Lev, Sup, All, Dtf1, Dtt1, Dtf2, Dtt2, Cdtf, Cdtt, Dtf3, Dtt3, Dtf6, Dtt6, Dtf12, Dtt12, Opt, Code, Sopt)
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a new indent; Trhvn receives the voucher number the service gave it.
    ''' </summary>
    Public Sub AddIndent(ByVal Rctdata As ClassReord)
        ' The head XML comes from all of Rctdata, and the lines travel separately as Tdet. Both
        ' reflect Rctdata as it stands when the call is made.
        Dim Ser As New XmlSerializer(GetType(ClassReord))
        Dim Sw As New StringWriter()
        Ser.Serialize(Sw, Rctdata)
        Sw.Close()
        Srv.Url = m_URL
        ' Trhvn is overwritten only after the XML has been built, so the sent XML still holds the
        ' earlier Trhvn.
        Rctdata.Trhvn = Srv.fbAddINDENT(Sw.ToString, Rctdata.Tdet, m_Constring, m_LogedinUser)
    End Sub

    ''' <summary>
    ''' Saves a new purchase order; Trhvn receives the number the service gave it.
    ''' </summary>
    Public Sub AddTLPO(ByVal Rctdata As ClassReord)
        Dim Ser As New XmlSerializer(GetType(ClassReord))
        Dim Sw As New StringWriter()
        Ser.Serialize(Sw, Rctdata)
        Sw.Close()
        Srv.Url = m_URL
        ' Val reads the leading number of the reply: "125" and "125/A" both give 125, and a reply
        ' with no leading digits gives 0.
        Rctdata.Trhvn = Val(Srv.fbAddTLPO(Sw.ToString, Rctdata.Tdet, m_Constring, m_LogedinUser))
    End Sub

    ''' <summary>
    ''' Turns the indent into its final form; TrhBillno receives the indent number for the report.
    ''' </summary>
    Public Sub updIndent(ByVal Rctdata As ClassReord)
        Dim Ser As New XmlSerializer(GetType(ClassReord))
        Dim Sw As New StringWriter()
        Ser.Serialize(Sw, Rctdata)
        Sw.Close()
        Srv.Url = m_URL
        ' Only TrhBillno is written from the reply. The rest of Rctdata keeps what was sent.
        Rctdata.TrhBillno = Srv.fbUPDINDENT(Sw.ToString, Rctdata.Tdet, m_Constring, m_LogedinUser)
    End Sub

    ''' <summary>
    ''' Turns the purchase order into its final form; LPONo receives the order number for the report.
    ''' </summary>
    Public Sub updLPO(ByVal Rctdata As ClassReord)
        Dim Ser As New XmlSerializer(GetType(ClassReord))
        Dim Sw As New StringWriter()
        Ser.Serialize(Sw, Rctdata)
        Sw.Close()
        Srv.Url = m_URL
        ' The reply goes to LPONo, not to Trhvn or TrhBillno as in the other save calls.
        Rctdata.LPONo = Srv.fbUPDLPO(Sw.ToString, Rctdata.Tdet, m_Constring, m_LogedinUser)
    End Sub

    ''' <summary>
    ''' Approves a customer order. The service's reply text is not used.
    ''' </summary>
    Public Sub aPPROVEORDER(ByVal Rctdata As ClassReord)
        Dim Ser As New XmlSerializer(GetType(ClassReord))
        Dim Sw As New StringWriter()
        Ser.Serialize(Sw, Rctdata)
        Sw.Close()
        Srv.Url = m_URL
        ' The connection string comes second and Tdet third here, unlike the add and update calls,
        ' where Tdet follows the XML.
        Srv.fbAPPROVECUSORDER(Sw.ToString, m_Constring, Rctdata.Tdet, m_LogedinUser, "SERVICE_USER", "SERVICE_PASSWORD")
    End Sub

    Public Function CreateOrderfrombranch(ByVal RctXml As String, ByVal OrdXml As String) As String
        Srv.Url = m_URL
        ' Both XML strings come from the caller and are sent as given. The reply is returned
        ' unchanged.
        Return Srv.fbCREATEREORDFROMBRANCH(RctXml, OrdXml, m_Constring)
    End Function

    Public Sub DELETEINDENT(ByVal Vouno As Double, ByVal Brcod As String)
        Dim b As Boolean
        Srv.Url = m_URL
        ' Only a False reply shows a message. True is silent, and there is no Try, so service
        ' errors propagate.
        b = Srv.fBDeleteIndent(m_Constring, Vouno, Brcod)
        If b = False Then
            MessageBox.Show("Not Deleted")
        End If
    End Sub

    Public Sub DELETEREORD(ByVal Vouno As String)
        Dim b As Boolean
        Srv.Url = m_URL
        ' Vouno is sent as a string here, while DELETEINDENT sends a number together with a
        ' branch.
        b = Srv.fBDeleteREORD(m_Constring, Vouno)
        If b = False Then
            MessageBox.Show("Not Deleted")
        End If
    End Sub

    Public Sub DELETECusorder(ByVal Code As String, ByVal Orderno As String)
        Dim b As Boolean
        Srv.Url = m_URL
        ' Orderno is sent before Code, the reverse of this method's parameter order.
        b = Srv.fBDeleteCUSORDER(m_Constring, Orderno, Code, "SERVICE_USER", "SERVICE_PASSWORD")
        If b = False Then
            MessageBox.Show("Not Deleted")
        End If
    End Sub

    Public Function RPT_INDENT(ByVal No As String, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvRptINDENT(m_Constring, No, Brcod)
        ' Only the first table is returned. An empty set throws here, and the exception goes to
        ' the caller.
        Return ds.Tables(0)
    End Function

    Public Function RPT_LPONEW(ByVal No As String, ByVal Brcod As String) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ' Works like RPT_INDENT but calls the purchase order report.
        ds = Srv.fvRptLPONEW(m_Constring, No, Brcod)
        Return ds.Tables(0)
    End Function

End Class
End Namespace
