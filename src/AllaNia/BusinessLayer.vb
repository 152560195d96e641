' Wraps calls to a DBService web service for salesman, counter and sales reports. ClassSalesMan is
' a serializable holder of a salesman's fields. The two fn classes each own one service proxy and
' point it at m_URL before every call. Each call sends a connection string plus the method's
' filters and copies the first table of the returned DataSet into the caller's ByRef DataTable.
' The report methods catch every exception and show its message, so callers get no exception and
' must check the table. OPENCOUNTER and CLOSECOUNTER return nothing, show a box only on a False
' reply, and let exceptions escape.
Namespace allaNia
<Serializable()> _
Public Class ClassSalesMan
        Dim Srv As New DBService.DBService
        ''' <summary>
        ''' These fields back the properties below. Each property reads and writes one field with no
        ''' checks, so Nothing or empty strings pass through unchanged.
        ''' </summary>
        Dim RM_NM, RM_COD, RM_SF, RM_PASSWORD As String
        Dim RM_exist As Boolean
        Dim RM_EDIT As Integer
        Public Sub New()
        End Sub
        ''' <summary>
        ''' CRM_ID is the only auto-implemented property, so it has no named field here and reads 0
        ''' until set.
        ''' </summary>
        Public Property CRM_ID() As Double

        Public Property CRM_NM() As String
            Get
                ' Assigning to the property name inside Get sets the value the getter returns. The
                ' other getters in this class work the same way.
                CRM_NM = RM_NM
            End Get
            Set(ByVal value As String)
                RM_NM = value
            End Set
        End Property
        Public Property CRM_COD() As String
            Get
                CRM_COD = RM_COD
            End Get
            Set(ByVal value As String)
                RM_COD = value
            End Set
        End Property
        Public Property CRM_SF() As String
            Get
                CRM_SF = RM_SF
            End Get
            Set(ByVal value As String)
                RM_SF = value
            End Set
        End Property
        Public Property CRM_EXIST() As Boolean
            Get
                CRM_EXIST = RM_exist
            End Get
            Set(ByVal value As Boolean)
                RM_exist = value
            End Set
        End Property
    ''' <summary>
    ''' CEDIT stores its value in RM_EDIT, whose name does not follow the property name, so search
    ''' by field when tracing it.
    ''' </summary>
    Public Property CEDIT() As Integer
        Get
            CEDIT = RM_EDIT
        End Get
        Set(ByVal value As Integer)
            RM_EDIT = value
        End Set
    End Property
    Public Property CRM_PASSWORD() As String
        Get
            CRM_PASSWORD = RM_PASSWORD
        End Get
        Set(ByVal value As String)
            RM_PASSWORD = value
        End Set
    End Property
End Class

<Serializable()> _
Public Class ClassSalesmanwiseDetails
End Class
Public Class ClassSalesmanwiseDetailsfn


    ''' <summary>
    ''' Each instance creates its own proxy at construction and reuses it for all of its calls.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Opt is forwarded unchanged as the list selector, together with a fixed service user and
    ''' password.
    ''' </summary>
    Public Sub GetList(ByVal Opt As String, ByRef Dttbl As DataTable)
        Dim Myds As New DataSet

        Try



            ' Url is reassigned on every call, so a change to m_URL made elsewhere takes effect on
            ' the next request without recreating the proxy.
            Srv.Url = m_URL
            Myds = Srv.fvGetRPTLIST(m_Constring, Opt, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            ' Only Tables(0) is kept, and any further tables in the reply are dropped. If the
            ' reply has no tables or is Nothing, this line throws, and the catch turns that into a
            ' message box.
            Dttbl = Myds.Tables(0)

        Catch ex As Exception
            ' The user sees only ex.Message followed by a newline. No stack trace or inner
            ' exception is shown, and nothing is rethrown.
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try

    End Sub
    ''' <summary>
    ''' Any failure here is caught and its message shown, so Dttbl keeps whatever value the caller
    ''' passed in.
    ''' </summary>
    Public Sub GetSalesmanWiseDetails(ByVal Dtf As Date, ByVal DtT As Date, ByVal Opt As String, ByVal Replist As String, ByVal List As String, ByVal BrCode As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet



        Try
            Srv.Url = m_URL
            ' Both dates are sent as yyyy-MM-dd text, so any time of day in Dtf and DtT is dropped
            ' and only the day reaches the service.
            MyDs = Srv.fvGetSalesManwiseDetail(m_Constring, Format(Dtf, "yyyy-MM-dd"), Format(DtT, "yyyy-MM-dd"), Opt, Replist, List, BrCode)
            Dttbl = MyDs.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub


End Class

<Serializable()> _
Public Class ClassSalesReport

End Class
''' <summary>
''' This class follows the same pattern as ClassSalesmanwiseDetailsfn: its own proxy, Url refreshed
''' per call, and the first table copied out.
''' </summary>
Public Class ClassSalesReportfn
    Dim Srv As New DBService.DBService
    Public Sub New()
    End Sub
    ''' <summary>
    ''' There is no Try block here, so a service or network exception reaches the caller. Only an
    ''' explicit False reply is reported, as Not updated. OPB is forwarded as the Double it arrives
    ''' as.
    ''' </summary>
    Public Sub OPENCOUNTER(ByVal ID As String, ByVal COMP As String, ByVal OPB As Double)
        Dim Res As Boolean
        Srv.Url = m_URL
        Res = Srv.fbOPEN_COUNTERS(ID, COMP, OPB, m_Constring)
        If Res = False Then MsgBox("Not updated")

    End Sub

    ''' <summary>
    ''' couid is forwarded as a Double, and Usr is forwarded as given.
    ''' </summary>
    Public Sub GetCounterSummary(ByVal Usr As String, ByVal couid As Double, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetCounterSummary(m_Constring, Usr, couid)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try



    End Sub
    Public Sub GetCounterOpen(ByVal Usr As String, ByRef Dttbl As DataTable)
        Dim Myds As New DataSet

        Try
            Srv.Url = m_URL
            Myds = Srv.fvGetCounterOpen(m_Constring, Usr)
            Dttbl = Myds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    ''' <summary>
    ''' The service takes COUID before XS, the reverse of this method's parameter order, so keep the
    ''' mapping when editing either signature. DT is plain text, so the caller decides its format.
    ''' </summary>
    Public Sub CLOSECOUNTER(ByVal ID As String, ByVal DT As String, ByVal XS As String, ByVal COUID As Double)
        Dim Res As Boolean
        Srv.Url = m_URL
        Res = Srv.fbCLOSE_COUNTERS(ID, DT, COUID, XS, m_Constring)
        If Res = False Then MsgBox("Not updated")

    End Sub
    ''' <summary>
    ''' In .NET formatting, the / in yyyy/MM/dd becomes the current culture's date separator. On a
    ''' machine whose separator is a dot or dash, the service receives that character instead. The
    ''' next three register methods share this behaviour.
    ''' </summary>
    Public Sub GetRptGstsalesgrid(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet


        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetRptACSalesREG(m_Constring, Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    Public Sub GetRptGstpretgrid(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetRptACPRETREG(m_Constring, Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    Public Sub GetRptGstsretgrid(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetRptACSRETREG(m_Constring, Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    Public Sub GetRptGstpurgrid(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetRptACPURREG(m_Constring, Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    ''' <summary>
    ''' Unlike the grid methods, the four head methods take Dtf and Dtt as strings and forward them
    ''' unformatted. The caller must already supply text in whatever form the service parses.
    ''' </summary>
    Public Sub GetGstSalehead(ByVal Dtf As String, ByVal Dtt As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetACSalereghead(m_Constring, Dtf, Dtt, Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    Public Sub GetGstprethead(ByVal Dtf As String, ByVal Dtt As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetACPRETreghead(m_Constring, Dtf, Dtt, Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    Public Sub GetGstpurhead(ByVal Dtf As String, ByVal Dtt As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetACPURreghead(m_Constring, Dtf, Dtt, Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    Public Sub GetGstSrethead(ByVal Dtf As String, ByVal Dtt As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetACSRETereghead(m_Constring, Dtf, Dtt, Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub
    ''' <summary>
    ''' Here Dttbl comes before Brcod, unlike the GST methods above. This method uses
    ''' m_InvConstring, as do the methods through Getrepcusprosales and GetProGp. GetProgpQtuery,
    ''' GetProSal, GetProRct and GetProtra use m_Constring.
    ''' </summary>
    Public Sub GetBillGp(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Brcod As String)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetBillGp(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub GetBillWISEGp(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Brcod As String)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            ' A literal 0 is sent between the branch code and the service user. GetProGp sends the
            ' same value in the same position.
            MyDs = Srv.fvGetBILLIWSEGP(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod, 0, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub GetRepsales(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Brcod As String)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetRepsales(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    ''' <summary>
    ''' Brcod is the last parameter here but goes to the service before Repcod and Cuscod. The dates
    ''' use the culture-dependent yyyy/MM/dd pattern, as in GetProcusmthsales.
    ''' </summary>
    Public Sub GetMonthsales(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Repcod As String, ByVal Cuscod As String, ByVal Brcod As String)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetMonthsales(m_InvConstring, Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Brcod, Repcod, Cuscod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub Getcussales(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Brcod As String)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetCussales(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub GetProcusmthsales(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Brcod As String)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetProCusMthsales(m_InvConstring, Format(Dtf, "yyyy/MM/dd"), Format(Dtt, "yyyy/MM/dd"), Brcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub Getrepcusprosales(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Brcod As String, ByVal Rep As String)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            ' Rep is forwarded right after Brcod, and the dates are dash-formatted.
            MyDs = Srv.fvGetREPCusPROsales(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod, Rep, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub 'GetRepcusProsales
    ''' <summary>
    ''' Pmcod is the only filter sent. No date range or branch goes to the service, whereas
    ''' GetProtra adds both.
    ''' </summary>
    Public Sub GetProgpQtuery(ByVal Pmcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetProGpQuery(m_Constring, Pmcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub GetProSal(ByVal Pmcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetProSal(m_Constring, Pmcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub GetProRct(ByVal Pmcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetProRct(m_Constring, Pmcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub

    Public Sub GetProGp(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal brcod As String)
        Dim MyDs As New DataSet

        Try
            Srv.Url = m_URL
            MyDs = Srv.fvGetProGp(m_InvConstring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), brcod, 0, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    ''' <summary>
    ''' Pmcod precedes Brcod both in this signature and in the service call, and the dates are
    ''' dash-formatted.
    ''' </summary>
    Public Sub GetProtra(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Pmcod As String, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetProTra(m_Constring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Pmcod, Brcod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub


    ''' <summary>
    ''' USR is sent after the two dash-formatted dates, and no branch code is passed. Like the
    ''' counter and GST calls, this method sends no service user or password.
    ''' </summary>
    Public Sub GetSalesSummary(ByVal Dtf As Date, ByVal Dtt As Date, ByVal USR As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try

            Srv.Url = m_URL
            MyDs = Srv.fvGetSalesSummary(m_Constring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), USR)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
    Public Sub GetBillsale(ByVal Dtf As Date, ByVal Dtt As Date, ByRef Dttbl As DataTable, ByVal Typ As String)
        Dim Myds As New DataSet

        Try


            Srv.Url = m_URL
            ' Dtf and Dtt go to the service as Date values rather than formatted text. The branch
            ' is m_BranchCode read at call time rather than a parameter, so a caller cannot pick
            ' another branch here.
            Myds = Srv.fvGetBillsale(m_Constring, Dtf, Dtt, m_BranchCode, Typ)
            Dttbl = Myds.Tables(0)


        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try


    End Sub


    Public Sub GetRptGstR1B2B(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Brcod As String, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try
            Srv.Url = m_URL
            MyDs = Srv.fvGetRptGstR1B2B(m_Constring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub

    ''' <summary>
    ''' Unit is forwarded as an Integer after the branch code. GetRptGstR1B2B sends no such
    ''' argument.
    ''' </summary>
    Public Sub GetRptGstR1PRETB2B(ByVal Dtf As Date, ByVal Dtt As Date, ByVal Brcod As String, ByVal Unit As Integer, ByRef Dttbl As DataTable)
        Dim MyDs As New DataSet

        Try
            Srv.Url = m_URL
            MyDs = Srv.fvGetRptGstPRETR1B2B(m_Constring, Format(Dtf, "yyyy-MM-dd"), Format(Dtt, "yyyy-MM-dd"), Brcod, Unit)
            Dttbl = MyDs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)

        End Try

    End Sub
End Class
End Namespace
