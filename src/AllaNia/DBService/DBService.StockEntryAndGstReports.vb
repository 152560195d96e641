' Calls a remote SOAP service for stock entries, difference lists, several date-range reports and
' two posting operations. Each operation is offered in three forms: a blocking function that sends
' its arguments and casts the first reply value, a short Async overload that forwards with a
' Nothing user state, and a full Async overload that starts the request in the background. The
' full overload creates a per-operation callback delegate on first use and stores it in a field.
' When the reply arrives, that callback wraps the base class's completion data in a typed event
' args object and raises the matching Completed event. Every call goes through the inherited SOAP
' client base, so they all share its URL, timeout and other connection settings.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field holds the completion callback for one operation. It starts
        ''' as Nothing and is filled by the first call to that operation's full Async overload, so
        ''' later calls reuse one delegate instead of allocating a new one. The field must point at
        ''' the handler for the same operation, or a reply would raise the wrong Completed event.
        ''' </summary>
        Private fsUpdateStockentryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for fDGetStockEntryVou, set on first use by its full Async
        ''' overload.
        ''' </summary>
        Private fDGetStockEntryVouOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for fvGetStockentry, set on first use by its full Async
        ''' overload.
        ''' </summary>
        Private fvGetStockentryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for GetDiffListPre, set on first use by its full Async
        ''' overload.
        ''' </summary>
        Private GetDiffListPreOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for GetDiffListPOST, set on first use by its full Async
        ''' overload.
        ''' </summary>
        Private GetDiffListPOSTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for fvGetRptGstSales, set on first use by its full Async
        ''' overload.
        ''' </summary>
        Private fvGetRptGstSalesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstSretOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstPurchaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetRptGstPretOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for fvGetRptGstSalesgrid, set on first use by its full Async
        ''' overload.
        ''' </summary>
        Private fvGetRptGstSalesgridOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for Add_CASHRCT, set on first use by its full Async overload.
        ''' </summary>
        Private Add_CASHRCTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for ADD_CHRTN, set on first use by its full Async overload.
        ''' </summary>
        Private ADD_CHRTNOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Turns the completion data for the fbAddStockEntry operation into
        ''' fbAddStockEntryCompletedEventArgs and raises the event. When no handler is subscribed,
        ''' the event's backing field is Nothing and the reply is dropped silently.
        ''' </summary>
        Private Sub OnfbAddStockEntryOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddStockEntryCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class always hands its completion callbacks an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' handler should check Error and Cancelled before it reads any result.
                RaiseEvent fbAddStockEntryCompleted(Me, New fbAddStockEntryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Ts, sc, Usr, Decpos and Dt as a wrapped, literal SOAP request and blocks until the
        ''' string reply arrives. Invoke finds this method by the name in its string, then reads
        ''' this attribute and the parameter list to build the message. Renaming the function or its
        ''' parameters, or reordering the parameters, changes the request on the wire. A SOAP fault
        ''' or transport failure comes out of Invoke as an exception, not as a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateStockentry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateStockentry(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String) As String
            ' The argument array must list values in the same order as the parameters. The reply
            ' array holds the return value at index 0, followed by any ByRef values.
            Dim results() As Object = Me.Invoke("fsUpdateStockentry", New Object() {Ts, sc, Usr, Decpos, Dt})
            ' A missing reply element gives Nothing here rather than an exception.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the Completed event cannot tell this call apart
        ''' from any other outstanding call started the same way.
        ''' </summary>
        Public Overloads Sub fsUpdateStockentryAsync(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String)
            Me.fsUpdateStockentryAsync(Ts, sc, Usr, Decpos, Dt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request in the background and returns at once; the result arrives only
        ''' through fsUpdateStockentryCompleted. The userState object comes back unchanged as
        ''' UserState in the event args, which lets a handler match a reply to the call that started
        ''' it.
        ''' </summary>
        Public Overloads Sub fsUpdateStockentryAsync(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal userState As Object)
            ' The delegate is built once per client instance and then reused from the field.
            If (Me.fsUpdateStockentryOperationCompleted Is Nothing) Then
                Me.fsUpdateStockentryOperationCompleted = AddressOf Me.OnfsUpdateStockentryOperationCompleted
            End If
            ' InvokeAsync looks up the synchronous fsUpdateStockentry method by the same name for
            ' its message layout, so the two must stay in step. The completion is posted through
            ' the synchronization context current at this call, so in a UI application the event
            ' is raised on that context's thread.
            Me.InvokeAsync("fsUpdateStockentry", New Object() {Ts, sc, Usr, Decpos, Dt}, Me.fsUpdateStockentryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data in fsUpdateStockentryCompletedEventArgs and raises the event,
        ''' but only when at least one handler is attached.
        ''' </summary>
        Private Sub OnfsUpdateStockentryOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateStockentryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdateStockentryCompleted(Me, New fsUpdateStockentryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends sc, Brcod, Wsname and WsPwd in that order and blocks until a numeric reply
        ''' arrives. No argument is checked here: empty or Nothing strings are sent as they are, and
        ''' any rejection comes back as a fault thrown by Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fDGetStockEntryVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fDGetStockEntryVou(ByVal sc As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As Double
            Dim results() As Object = Me.Invoke("fDGetStockEntryVou", New Object() {sc, Brcod, Wsname, WsPwd})
            ' CType from Object to Double converts a Nothing reply to 0 and converts other numeric
            ' types, so a missing value reads as 0 rather than failing.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state to the full overload below.
        ''' </summary>
        Public Overloads Sub fDGetStockEntryVouAsync(ByVal sc As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fDGetStockEntryVouAsync(sc, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of fDGetStockEntryVou; the Double result is read later from the
        ''' Completed event args.
        ''' </summary>
        Public Overloads Sub fDGetStockEntryVouAsync(ByVal sc As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fDGetStockEntryVouOperationCompleted Is Nothing) Then
                Me.fDGetStockEntryVouOperationCompleted = AddressOf Me.OnfDGetStockEntryVouOperationCompleted
            End If
            Me.InvokeAsync("fDGetStockEntryVou", New Object() {sc, Brcod, Wsname, WsPwd}, Me.fDGetStockEntryVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fDGetStockEntryVouCompleted with the wrapped completion data when a handler is
        ''' attached; with none attached the reply is discarded.
        ''' </summary>
        Private Sub OnfDGetStockEntryVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fDGetStockEntryVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fDGetStockEntryVouCompleted(Me, New fDGetStockEntryVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns one DataSet and also overwrites RsDet and Udet from the reply, because both are
        ''' ByRef. Their incoming values are sent to the service too, since they appear in the
        ''' request array. After a call, reply element 0 is the return value, element 1 goes to
        ''' RsDet and element 2 to Udet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockentry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockentry(ByVal sc As String, ByVal DVn As Double, ByVal BRCOD As String, ByRef RsDet As DataSet, ByRef Udet As DataSet, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
            Dim results() As Object = Me.Invoke("fvGetStockentry", New Object() {sc, DVn, BRCOD, RsDet, Udet, Wsname, WsPwd})
            ' Indexes 1 and 2 follow the order of the ByRef parameters in the signature. Swapping
            ' RsDet and Udet in the parameter list would swap which set each one receives.
            RsDet = CType(results(1),DataSet)
            Udet = CType(results(2),DataSet)
            ' The main DataSet is read last, after both ByRef outputs have been assigned; it is
            ' Nothing if the reply carries none.
            Return CType(results(0),DataSet)
        End Function
        
        ''' <summary>
        ''' The Async forms take RsDet and Udet ByVal. They only send those values and never write
        ''' back into the caller's variables; the returned sets must be read from the Completed
        ''' event args.
        ''' </summary>
        Public Overloads Sub fvGetStockentryAsync(ByVal sc As String, ByVal DVn As Double, ByVal BRCOD As String, ByVal RsDet As DataSet, ByVal Udet As DataSet, ByVal Wsname As String, ByVal WsPwd As String)
            Me.fvGetStockentryAsync(sc, DVn, BRCOD, RsDet, Udet, Wsname, WsPwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts fvGetStockentry in the background with the same seven values, in the same order,
        ''' as the blocking form.
        ''' </summary>
        Public Overloads Sub fvGetStockentryAsync(ByVal sc As String, ByVal DVn As Double, ByVal BRCOD As String, ByVal RsDet As DataSet, ByVal Udet As DataSet, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetStockentryOperationCompleted Is Nothing) Then
                Me.fvGetStockentryOperationCompleted = AddressOf Me.OnfvGetStockentryOperationCompleted
            End If
            Me.InvokeAsync("fvGetStockentry", New Object() {sc, DVn, BRCOD, RsDet, Udet, Wsname, WsPwd}, Me.fvGetStockentryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetStockentryCompleted; the wrapped Results array carries the main set and both
        ''' ByRef outputs for the handler to unpack.
        ''' </summary>
        Private Sub OnfvGetStockentryOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetStockentryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockentryCompleted(Me, New fvGetStockentryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends C, the Double Vn and Brcod, and returns the DataSet from the reply, or Nothing if
        ''' the reply has none. Unlike GetDiffListPOST, the second argument here is numeric, not a
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDiffListPre", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDiffListPre(ByVal C As String, ByVal Vn As Double, ByVal Brcod As String) As DataSet
            Dim results() As Object = Me.Invoke("GetDiffListPre", New Object() {C, Vn, Brcod})
            Return CType(results(0),DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetDiffListPreAsync(ByVal C As String, ByVal Vn As Double, ByVal Brcod As String)
            Me.GetDiffListPreAsync(C, Vn, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetDiffListPre; the DataSet arrives through GetDiffListPreCompleted.
        ''' </summary>
        Public Overloads Sub GetDiffListPreAsync(ByVal C As String, ByVal Vn As Double, ByVal Brcod As String, ByVal userState As Object)
            If (Me.GetDiffListPreOperationCompleted Is Nothing) Then
                Me.GetDiffListPreOperationCompleted = AddressOf Me.OnGetDiffListPreOperationCompleted
            End If
            Me.InvokeAsync("GetDiffListPre", New Object() {C, Vn, Brcod}, Me.GetDiffListPreOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDiffListPreCompleted when a handler is attached; otherwise the result is lost.
        ''' </summary>
        Private Sub OnGetDiffListPreOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDiffListPreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDiffListPreCompleted(Me, New GetDiffListPreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends C, the string DT and Brcod, and returns the reply DataSet. DT is passed as text,
        ''' so this client does not check or convert its format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDiffListPOST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDiffListPOST(ByVal C As String, ByVal DT As String, ByVal Brcod As String) As DataSet
            Dim results() As Object = Me.Invoke("GetDiffListPOST", New Object() {C, DT, Brcod})
            Return CType(results(0),DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetDiffListPOSTAsync(ByVal C As String, ByVal DT As String, ByVal Brcod As String)
            Me.GetDiffListPOSTAsync(C, DT, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetDiffListPOST; completion comes through GetDiffListPOSTCompleted.
        ''' </summary>
        Public Overloads Sub GetDiffListPOSTAsync(ByVal C As String, ByVal DT As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.GetDiffListPOSTOperationCompleted Is Nothing) Then
                Me.GetDiffListPOSTOperationCompleted = AddressOf Me.OnGetDiffListPOSTOperationCompleted
            End If
            Me.InvokeAsync("GetDiffListPOST", New Object() {C, DT, Brcod}, Me.GetDiffListPOSTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDiffListPOSTCompleted with the wrapped completion data when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetDiffListPOSTOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDiffListPOSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDiffListPOSTCompleted(Me, New GetDiffListPOSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends sConnStr, FromDt, ToDt and Brcod, all as strings, and returns the reply DataSet.
        ''' The dates travel as text, so an empty or badly formed value is sent unchanged and any
        ''' failure surfaces as an exception from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstSales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstSales(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
            Dim results() As Object = Me.Invoke("fvGetRptGstSales", New Object() {sConnStr, FromDt, ToDt, Brcod})
            Return CType(results(0),DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetRptGstSalesAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptGstSalesAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of fvGetRptGstSales.
        ''' </summary>
        Public Overloads Sub fvGetRptGstSalesAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptGstSalesOperationCompleted Is Nothing) Then
                Me.fvGetRptGstSalesOperationCompleted = AddressOf Me.OnfvGetRptGstSalesOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptGstSales", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetRptGstSalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetRptGstSalesCompleted with the wrapped completion data when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnfvGetRptGstSalesOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstSalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstSalesCompleted(Me, New fvGetRptGstSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument shape as fvGetRptGstSales; only the operation name differs. When copying
        ''' one of these methods, update both the attribute's action and the Invoke name string, or
        ''' the request will reach the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstSret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstSret(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
            Dim results() As Object = Me.Invoke("fvGetRptGstSret", New Object() {sConnStr, FromDt, ToDt, Brcod})
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub fvGetRptGstSretAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptGstSretAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of fvGetRptGstSret; the callback field it fills is separate from the
        ''' sales one, so each event fires only for its own operation.
        ''' </summary>
        Public Overloads Sub fvGetRptGstSretAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptGstSretOperationCompleted Is Nothing) Then
                Me.fvGetRptGstSretOperationCompleted = AddressOf Me.OnfvGetRptGstSretOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptGstSret", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetRptGstSretOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRptGstSretOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstSretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstSretCompleted(Me, New fvGetRptGstSretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-string shape as the other report calls, sent to the fvGetRptGstPurchase
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstPurchase(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
            Dim results() As Object = Me.Invoke("fvGetRptGstPurchase", New Object() {sConnStr, FromDt, ToDt, Brcod})
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub fvGetRptGstPurchaseAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptGstPurchaseAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of fvGetRptGstPurchase, completing through fvGetRptGstPurchaseCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRptGstPurchaseAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptGstPurchaseOperationCompleted Is Nothing) Then
                Me.fvGetRptGstPurchaseOperationCompleted = AddressOf Me.OnfvGetRptGstPurchaseOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptGstPurchase", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetRptGstPurchaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRptGstPurchaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstPurchaseCompleted(Me, New fvGetRptGstPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-string shape as the other report calls, sent to the fvGetRptGstPret operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstPret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstPret(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
            Dim results() As Object = Me.Invoke("fvGetRptGstPret", New Object() {sConnStr, FromDt, ToDt, Brcod})
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub fvGetRptGstPretAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptGstPretAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of fvGetRptGstPret, completing through fvGetRptGstPretCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRptGstPretAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptGstPretOperationCompleted Is Nothing) Then
                Me.fvGetRptGstPretOperationCompleted = AddressOf Me.OnfvGetRptGstPretOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptGstPret", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetRptGstPretOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRptGstPretOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstPretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstPretCompleted(Me, New fvGetRptGstPretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Extends the report argument list with the string Unit and the Integer Opt, sent as the
        ''' fifth and sixth elements. Opt is sent as given, without any range check on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstSalesgrid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstSalesgrid(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String, ByVal Opt As Integer) As DataSet
            Dim results() As Object = Me.Invoke("fvGetRptGstSalesgrid", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit, Opt})
            Return CType(results(0),DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards all six arguments with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetRptGstSalesgridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String, ByVal Opt As Integer)
            Me.fvGetRptGstSalesgridAsync(sConnStr, FromDt, ToDt, Brcod, Unit, Opt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of fvGetRptGstSalesgrid; the argument order must match the blocking form
        ''' exactly, because both use its message layout.
        ''' </summary>
        Public Overloads Sub fvGetRptGstSalesgridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String, ByVal Opt As Integer, ByVal userState As Object)
            If (Me.fvGetRptGstSalesgridOperationCompleted Is Nothing) Then
                Me.fvGetRptGstSalesgridOperationCompleted = AddressOf Me.OnfvGetRptGstSalesgridOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptGstSalesgrid", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit, Opt}, Me.fvGetRptGstSalesgridOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetRptGstSalesgridCompleted with the wrapped completion data when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnfvGetRptGstSalesgridOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstSalesgridCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstSalesgridCompleted(Me, New fvGetRptGstSalesgridCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends ten values and returns the service's string reply. Values are matched by position:
        ''' VN first, Rctno second, and so on up to sCons tenth, so inserting a parameter anywhere
        ''' but the end shifts every later value. EDITFLG is the only Integer and is sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Add_CASHRCT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Add_CASHRCT(ByVal VN As Double, ByVal Rctno As String, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
            Dim results() As Object = Me.Invoke("Add_CASHRCT", New Object() {VN, Rctno, Brcod, Usr, HXS, EDITFLG, DXS, Wsname, Wpwd, sCons})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all ten arguments with a Nothing user state.
        ''' </summary>
        Public Overloads Sub Add_CASHRCTAsync(ByVal VN As Double, ByVal Rctno As String, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String)
            Me.Add_CASHRCTAsync(VN, Rctno, Brcod, Usr, HXS, EDITFLG, DXS, Wsname, Wpwd, sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of Add_CASHRCT; the string reply arrives through Add_CASHRCTCompleted.
        ''' </summary>
        Public Overloads Sub Add_CASHRCTAsync(ByVal VN As Double, ByVal Rctno As String, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.Add_CASHRCTOperationCompleted Is Nothing) Then
                Me.Add_CASHRCTOperationCompleted = AddressOf Me.OnAdd_CASHRCTOperationCompleted
            End If
            Me.InvokeAsync("Add_CASHRCT", New Object() {VN, Rctno, Brcod, Usr, HXS, EDITFLG, DXS, Wsname, Wpwd, sCons}, Me.Add_CASHRCTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Add_CASHRCTCompleted with the wrapped completion data when a handler is attached.
        ''' </summary>
        Private Sub OnAdd_CASHRCTOperationCompleted(ByVal arg As Object)
            If (Not (Me.Add_CASHRCTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Add_CASHRCTCompleted(Me, New Add_CASHRCTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends eight values, with Editflag fourth and HXS fifth, which is a different order from
        ''' Add_CASHRCT, and returns the string reply. Code that shares argument setup between the
        ''' two calls must follow each call's own order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ADD_CHRTN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ADD_CHRTN(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal Editflag As Integer, ByVal HXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
            Dim results() As Object = Me.Invoke("ADD_CHRTN", New Object() {VN, Brcod, Usr, Editflag, HXS, Wsname, Wpwd, sCons})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all eight arguments with a Nothing user state.
        ''' </summary>
        Public Overloads Sub ADD_CHRTNAsync(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal Editflag As Integer, ByVal HXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String)
            Me.ADD_CHRTNAsync(VN, Brcod, Usr, Editflag, HXS, Wsname, Wpwd, sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of ADD_CHRTN, completing through ADD_CHRTNCompleted.
        ''' </summary>
        Public Overloads Sub ADD_CHRTNAsync(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal Editflag As Integer, ByVal HXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.ADD_CHRTNOperationCompleted Is Nothing) Then
                Me.ADD_CHRTNOperationCompleted = AddressOf Me.OnADD_CHRTNOperationCompleted
            End If
            Me.InvokeAsync("ADD_CHRTN", New Object() {VN, Brcod, Usr, Editflag, HXS, Wsname, Wpwd, sCons}, Me.ADD_CHRTNOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ADD_CHRTNCompleted with the wrapped completion data; with no handler attached the
        ''' reply is dropped.
        ''' </summary>
        Private Sub OnADD_CHRTNOperationCompleted(ByVal arg As Object)
            If (Not (Me.ADD_CHRTNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ADD_CHRTNCompleted(Me, New ADD_CHRTNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
