' Client-side SOAP proxy members that send report requests to a web service and return DataSets,
' either by blocking or through completion events. Each operation follows one path: the
' synchronous function packs its arguments into an object array in declared order and calls
' Invoke. The Async overloads call InvokeAsync with a cached callback, which later turns the
' library's completion arguments into a typed event. The cached callback fields and the event
' handler lists are state shared with the rest of the partial class. A handler must be attached
' before an asynchronous call starts for its result to be seen.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion events for the proxy's asynchronous calls; for each one VB creates a hidden
        ''' backing field named after the event plus Event, which completion callbacks test to see
        ''' whether anyone has subscribed.
        ''' </summary>
        Public Event fbUPDINDENTCompleted As fbUPDINDENTCompletedEventHandler
        
        Public Event fvGetStomasforgrctf6Completed As fvGetStomasforgrctf6CompletedEventHandler
        
        Public Event fvGetINDENTCompleted As fvGetINDENTCompletedEventHandler
        
        Public Event fBDeleteIndentCompleted As fBDeleteIndentCompletedEventHandler
        
        Public Event fvcreateINDENTCompleted As fvcreateINDENTCompletedEventHandler
        
        Public Event fbAddINDENTCompleted As fbAddINDENTCompletedEventHandler
        
        Public Event fvGetrecallIndentCompleted As fvGetrecallIndentCompletedEventHandler
        
        Public Event fvGetIndentPendingCompleted As fvGetIndentPendingCompletedEventHandler
        
        Public Event fvGetDCregCompleted As fvGetDCregCompletedEventHandler
        
        Public Event fvGetJOBregCompleted As fvGetJOBregCompletedEventHandler
        
        Public Event fvGetTfrregCompleted As fvGetTfrregCompletedEventHandler
        
        Public Event fvGetQuotregCompleted As fvGetQuotregCompletedEventHandler
        
        Public Event fvRPTPOANALYSISCompleted As fvRPTPOANALYSISCompletedEventHandler
        
        Public Event fvGetSalesordregCompleted As fvGetSalesordregCompletedEventHandler
        
        Public Event fDUpdpackchangeCompleted As fDUpdpackchangeCompletedEventHandler
        
        Public Event fvGetAdhocregisterCompleted As fvGetAdhocregisterCompletedEventHandler
        
        Public Event fsUpdPurchaseCompleted As fsUpdPurchaseCompletedEventHandler
        
        Public Event fsUpdPaymentCompleted As fsUpdPaymentCompletedEventHandler
        
        Public Event fsUpdSalesCompleted As fsUpdSalesCompletedEventHandler
        
        Public Event fbDeleteUsernewCompleted As fbDeleteUsernewCompletedEventHandler
        
        Public Event fvGetUsernewCompleted As fvGetUsernewCompletedEventHandler
        
        Public Event fbAddUserrightsnewCompleted As fbAddUserrightsnewCompletedEventHandler
        
        Public Event fbAddUserCompleted As fbAddUserCompletedEventHandler
        
        Public Event fbAddwebUserCompleted As fbAddwebUserCompletedEventHandler
        
        Public Event fbAddRwebUserCompleted As fbAddRwebUserCompletedEventHandler
        
        Public Event fbUPDPWDNEWCompleted As fbUPDPWDNEWCompletedEventHandler
        
        Public Event fbUpdPwdCompleted As fbUpdPwdCompletedEventHandler
        
        Public Event fvGetWEBUserCompleted As fvGetWEBUserCompletedEventHandler
        
        Public Event fvGetWEBUserXSBCompleted As fvGetWEBUserXSBCompletedEventHandler
        
        Public Event fvGetWEBUserXCompleted As fvGetWEBUserXCompletedEventHandler
        
        Public Event fvGetUserRightsCompleted As fvGetUserRightsCompletedEventHandler
        
        Public Event fvGetUserRightsXSBCompleted As fvGetUserRightsXSBCompletedEventHandler
        
        Public Event fvGetUserRightsXCompleted As fvGetUserRightsXCompletedEventHandler
        
        Public Event fbDeleteUserRightsCompleted As fbDeleteUserRightsCompletedEventHandler
        
        Public Event fbAddUserRightsCompleted As fbAddUserRightsCompletedEventHandler
        
        Public Event fbAddUserRightsallCompleted As fbAddUserRightsallCompletedEventHandler
        
        Public Event fvGetTLPOPendingCompleted As fvGetTLPOPendingCompletedEventHandler
        
        Public Event fbAddTLPOCompleted As fbAddTLPOCompletedEventHandler
        
        Public Event fvGetStomasPqueryCompleted As fvGetStomasPqueryCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped style means the request body is one element named after the
        ''' operation in the tempuri namespace, with each parameter as a child element, so method
        ''' and parameter names must match the service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstSummary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstSummary(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String) As System.Data.DataSet
            ' Blocks until the response arrives; Invoke finds this method's metadata by the given
            ' name and serializes the array by position against the declared parameters, and a
            ' server fault is thrown here as a SoapException.
            Dim results() As Object = Me.Invoke("fvGetRptGstSummary", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit})
            ' The wrapped response carries a single return value at index 0; CType fails if it
            ' deserialized to another type, while a Nothing response is returned as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completions of overlapping calls made through this
        ''' overload cannot be told apart by their state.
        ''' </summary>
        Public Overloads Sub fvGetRptGstSummaryAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String)
            Me.fvGetRptGstSummaryAsync(sConnStr, FromDt, ToDt, Brcod, Unit, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRptGstSummaryAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String, ByVal userState As Object)
            ' The callback delegate is created on first use and then reused by every later call on
            ' this instance.
            If (Me.fvGetRptGstSummaryOperationCompleted Is Nothing) Then
                Me.fvGetRptGstSummaryOperationCompleted = AddressOf Me.OnfvGetRptGstSummaryOperationCompleted
            End If
            ' Returns at once; when the response, an error or a cancellation arrives, the callback
            ' is posted to the synchronization context that was current when this call started,
            ' such as a UI thread.
            Me.InvokeAsync("fvGetRptGstSummary", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit}, Me.fvGetRptGstSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback target of InvokeAsync; its argument is typed Object because it must fit the
        ''' SendOrPostCallback signature.
        ''' </summary>
        Private Sub OnfvGetRptGstSummaryOperationCompleted(ByVal arg As Object)
            ' With no subscriber the hidden event field is Nothing and the outcome, including any
            ' error, is silently dropped.
            If (Not (Me.fvGetRptGstSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the whole Results array, the Error, the Cancelled flag and the caller's
                ' userState to the typed event args unchanged.
                RaiseEvent fvGetRptGstSummaryCompleted(Me, New fvGetRptGstSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same report parameters as the summary call, with an extra Integer opt sent as the last
        ''' element after Unit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstSRETgrid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstSRETgrid(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String, ByVal opt As Integer) As System.Data.DataSet
            ' Array order must follow the declaration, here with opt last; see the purchase grid
            ' below, where the order differs.
            Dim results() As Object = Me.Invoke("fvGetRptGstSRETgrid", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit, opt})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRptGstSRETgridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String, ByVal opt As Integer)
            Me.fvGetRptGstSRETgridAsync(sConnStr, FromDt, ToDt, Brcod, Unit, opt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own cached callback field, so completions of this operation never raise the
        ''' summary event.
        ''' </summary>
        Public Overloads Sub fvGetRptGstSRETgridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As String, ByVal opt As Integer, ByVal userState As Object)
            If (Me.fvGetRptGstSRETgridOperationCompleted Is Nothing) Then
                Me.fvGetRptGstSRETgridOperationCompleted = AddressOf Me.OnfvGetRptGstSRETgridOperationCompleted
            End If
            ' userState travels with the request and comes back in the event args, letting a
            ' caller match responses to requests.
            Me.InvokeAsync("fvGetRptGstSRETgrid", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit, opt}, Me.fvGetRptGstSRETgridOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the summary callback; only the event it raises and the event args type differ.
        ''' </summary>
        Private Sub OnfvGetRptGstSRETgridOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstSRETgridCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstSRETgridCompleted(Me, New fvGetRptGstSRETgridCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the SRET grid, Opt is declared before Unit, and the request elements follow that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstPurchasegrid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstPurchasegrid(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Unit As String) As System.Data.DataSet
            ' Positions matter: sending {sConnStr, FromDt, ToDt, Brcod, Unit, Opt} would put a
            ' String into the Integer Opt slot and fail during serialization, so the array keeps
            ' Opt fifth.
            Dim results() As Object = Me.Invoke("fvGetRptGstPurchasegrid", New Object() {sConnStr, FromDt, ToDt, Brcod, Opt, Unit})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState while keeping Opt ahead of Unit, matching the full
        ''' overload.
        ''' </summary>
        Public Overloads Sub fvGetRptGstPurchasegridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Unit As String)
            Me.fvGetRptGstPurchasegridAsync(sConnStr, FromDt, ToDt, Brcod, Opt, Unit, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRptGstPurchasegridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Unit As String, ByVal userState As Object)
            ' Lazily binds the completion callback once per instance, as the other operations do.
            If (Me.fvGetRptGstPurchasegridOperationCompleted Is Nothing) Then
                Me.fvGetRptGstPurchasegridOperationCompleted = AddressOf Me.OnfvGetRptGstPurchasegridOperationCompleted
            End If
            ' Starts the call without blocking; the bound callback receives the outcome through
            ' the captured synchronization context.
            Me.InvokeAsync("fvGetRptGstPurchasegrid", New Object() {sConnStr, FromDt, ToDt, Brcod, Opt, Unit}, Me.fvGetRptGstPurchasegridOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
