' Client-side SOAP calls for GST reports and GST data creation. Each remote operation has a
' blocking method, two asynchronous overloads and a private completion handler that turns the raw
' result into a typed event. Blocking methods pass their arguments to Invoke in declaration order
' and cast the first returned value to a DataSet or a Boolean. The shorter asynchronous overload
' forwards Nothing as userState to the fuller one. The fuller overload creates the operation's
' completion delegate field on first use and hands it to InvokeAsync. When the request ends, the
' handler raises that operation's Completed event only if something has subscribed to it.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous fvGetRptGstPurchasegrid call finishes. arg is typed Object
        ''' because it arrives through a SendOrPostCallback delegate.
        ''' </summary>
        Private Sub OnfvGetRptGstPurchasegridOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field directly. With no subscribers the result is dropped
            ' and no event args object is built.
            If (Not (Me.fvGetRptGstPurchasegridCompletedEvent) Is Nothing) Then
                ' InvokeAsync completes with an InvokeCompletedEventArgs, so this cast holds. Any
                ' other argument type would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the whole returned object array, not only the return value. A server
                ' fault or transport failure travels in Error instead of being thrown.
                RaiseEvent fvGetRptGstPurchasegridCompleted(Me, New fvGetRptGstPurchasegridCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction and the request and response namespaces must match the service contract
        ''' exactly, or the server rejects the call or the reply fails to deserialize. Wrapped
        ''' literal style sends the parameters as child elements of one element named after the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstPretgrid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstPretgrid(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal UNIT As String, ByVal Opt As Integer) As System.Data.DataSet
            ' Invoke finds this method by the name string and serializes the array against its
            ' parameter list by position. It then blocks until the reply arrives and throws
            ' SoapException on a server fault. Opt is an Integer, so it goes out as a number,
            ' unlike the string arguments.
            Dim results() As Object = Me.Invoke("fvGetRptGstPretgrid", New Object() {sConnStr, FromDt, ToDt, Brcod, UNIT, Opt})
            ' Index 0 holds the operation's return value. An empty result element gives Nothing
            ' rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so overlapping calls made through this overload cannot be
        ''' told apart in the Completed event.
        ''' </summary>
        Public Overloads Sub fvGetRptGstPretgridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal UNIT As String, ByVal Opt As Integer)
            Me.fvGetRptGstPretgridAsync(sConnStr, FromDt, ToDt, Brcod, UNIT, Opt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The DataSet is delivered only through
        ''' fvGetRptGstPretgridCompleted, so subscribe before calling.
        ''' </summary>
        Public Overloads Sub fvGetRptGstPretgridAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal UNIT As String, ByVal Opt As Integer, ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused by every later call of
            ' this operation.
            If (Me.fvGetRptGstPretgridOperationCompleted Is Nothing) Then
                Me.fvGetRptGstPretgridOperationCompleted = AddressOf Me.OnfvGetRptGstPretgridOperationCompleted
            End If
            ' The argument order must match the synchronous method. userState is handed back
            ' unchanged in the event args so the caller can match the reply to this call.
            Me.InvokeAsync("fvGetRptGstPretgrid", New Object() {sConnStr, FromDt, ToDt, Brcod, UNIT, Opt}, Me.fvGetRptGstPretgridOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised on the context captured when InvokeAsync was called, such as a UI thread, so
        ''' handlers may touch controls created there.
        ''' </summary>
        Private Sub OnfvGetRptGstPretgridOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing is listening.
            If (Not (Me.fvGetRptGstPretgridCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are forwarded as-is. A handler should check them before
                ' reading the result.
                RaiseEvent fvGetRptGstPretgridCompleted(Me, New fvGetRptGstPretgridCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the report queries, this operation returns only a Boolean, so the server signals
        ''' success or failure through a single flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbCreateGstSales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbCreateGstSales(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String) As Boolean
            ' Branch and Mfil are strings sent in this order. Swapping them in the array would
            ' send each value under the other's element name.
            Dim results() As Object = Me.Invoke("fbCreateGstSales", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil})
            ' CType of Nothing to Boolean gives False in Visual Basic, so a missing result reads
            ' the same as a reported failure.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' For callers that run one such call at a time and need no state echoed back.
        ''' </summary>
        Public Overloads Sub fbCreateGstSalesAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String)
            Me.fbCreateGstSalesAsync(sConnStr, FromDt, ToDt, Branch, Mfil, Nothing)
        End Sub
        
        ''' <summary>
        ''' Errors from the server do not surface here. They appear in the Error property of
        ''' fbCreateGstSalesCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub fbCreateGstSalesAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String, ByVal userState As Object)
            ' Lazy setup keeps one delegate per instance for this operation.
            If (Me.fbCreateGstSalesOperationCompleted Is Nothing) Then
                Me.fbCreateGstSalesOperationCompleted = AddressOf Me.OnfbCreateGstSalesOperationCompleted
            End If
            ' The five values must stay in the same order as in fbCreateGstSales, because
            ' serialization is positional against the method's parameters.
            Me.InvokeAsync("fbCreateGstSales", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil}, Me.fbCreateGstSalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion data into the operation-specific event args and raises
        ''' fbCreateGstSalesCompleted, provided it has a subscriber.
        ''' </summary>
        Private Sub OnfbCreateGstSalesOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbCreateGstSalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbCreateGstSalesCompleted(Me, New fbCreateGstSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same message shape as fbCreateGstSales. Only the operation name and SOAPAction differ,
        ''' so the server decides what differs in processing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbCreateGstSRET", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbCreateGstSRET(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String) As Boolean
            ' Blocks the calling thread for the full round trip. A UI caller may prefer
            ' fbCreateGstSRETAsync.
            Dim results() As Object = Me.Invoke("fbCreateGstSRET", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil})
            ' As with the sales call, a missing result converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbCreateGstSRETAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String)
            Me.fbCreateGstSRETAsync(sConnStr, FromDt, ToDt, Branch, Mfil, Nothing)
        End Sub
        
        ''' <summary>
        ''' The SRET completion delegate is kept separate from the sales one, so each operation
        ''' raises only its own event.
        ''' </summary>
        Public Overloads Sub fbCreateGstSRETAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String, ByVal userState As Object)
            If (Me.fbCreateGstSRETOperationCompleted Is Nothing) Then
                Me.fbCreateGstSRETOperationCompleted = AddressOf Me.OnfbCreateGstSRETOperationCompleted
            End If
            ' Arguments are packed in the same order as the blocking method.
            Me.InvokeAsync("fbCreateGstSRET", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil}, Me.fbCreateGstSRETOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbCreateGstSRETOperationCompleted(ByVal arg As Object)
            ' No subscriber means the Boolean result is simply discarded.
            If (Not (Me.fbCreateGstSRETCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbCreateGstSRETCompleted(Me, New fbCreateGstSRETCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the five-parameter shape of the other create operations. The operation name alone
        ''' selects the server routine.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbCreateGstPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbCreateGstPurchase(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String) As Boolean
            ' Throws on a SOAP fault, so a False return means the server answered normally with a
            ' failure flag.
            Dim results() As Object = Me.Invoke("fbCreateGstPurchase", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbCreateGstPurchaseAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String)
            Me.fbCreateGstPurchaseAsync(sConnStr, FromDt, ToDt, Branch, Mfil, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is stored by the protocol and echoed back in
        ''' fbCreateGstPurchaseCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub fbCreateGstPurchaseAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String, ByVal userState As Object)
            If (Me.fbCreateGstPurchaseOperationCompleted Is Nothing) Then
                Me.fbCreateGstPurchaseOperationCompleted = AddressOf Me.OnfbCreateGstPurchaseOperationCompleted
            End If
            ' The completion delegate passed here is the field set just above, never Nothing at
            ' this point.
            Me.InvokeAsync("fbCreateGstPurchase", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil}, Me.fbCreateGstPurchaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards results, error, cancellation flag and userState without inspecting them.
        ''' </summary>
        Private Sub OnfbCreateGstPurchaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbCreateGstPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbCreateGstPurchaseCompleted(Me, New fbCreateGstPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbCreateGstPret follows the same request and reply layout as the other create
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbCreateGstPret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbCreateGstPret(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String) As Boolean
            ' Parameter names become element names in the wrapped message, so renaming one changes
            ' what the server receives.
            Dim results() As Object = Me.Invoke("fbCreateGstPret", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil})
            ' A Boolean cast of a non-Boolean result would throw InvalidCastException rather than
            ' return False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbCreateGstPretAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String)
            Me.fbCreateGstPretAsync(sConnStr, FromDt, ToDt, Branch, Mfil, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. Completion is reported only through
        ''' fbCreateGstPretCompleted.
        ''' </summary>
        Public Overloads Sub fbCreateGstPretAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Branch As String, ByVal Mfil As String, ByVal userState As Object)
            If (Me.fbCreateGstPretOperationCompleted Is Nothing) Then
                Me.fbCreateGstPretOperationCompleted = AddressOf Me.OnfbCreateGstPretOperationCompleted
            End If
            Me.InvokeAsync("fbCreateGstPret", New Object() {sConnStr, FromDt, ToDt, Branch, Mfil}, Me.fbCreateGstPretOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbCreateGstPretOperationCompleted(ByVal arg As Object)
            ' Unsubscribed completions are dropped silently, including their errors.
            If (Not (Me.fbCreateGstPretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbCreateGstPretCompleted(Me, New fbCreateGstPretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The register-header queries name their parameters Scon, Dtfr and Dtto. Those names, not
        ''' the create-call names, become the element names in this message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGstSalereghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGstSalereghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String) As System.Data.DataSet
            ' The service must read these five elements in the same names and order as the
            ' parameter list.
            Dim results() As Object = Me.Invoke("fvGetGstSalereghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit})
            ' Returns whatever DataSet the service built. Its tables and columns are defined by
            ' the server, not here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetGstSaleregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String)
            Me.fvGetGstSaleregheadAsync(Scon, Dtfr, Dtto, Brcod, Unit, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps one completion delegate for this query, separate from the other register queries.
        ''' </summary>
        Public Overloads Sub fvGetGstSaleregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String, ByVal userState As Object)
            If (Me.fvGetGstSaleregheadOperationCompleted Is Nothing) Then
                Me.fvGetGstSaleregheadOperationCompleted = AddressOf Me.OnfvGetGstSaleregheadOperationCompleted
            End If
            ' userState travels with the request so a caller running several date ranges at once
            ' can tell the replies apart.
            Me.InvokeAsync("fvGetGstSalereghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit}, Me.fvGetGstSaleregheadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetGstSaleregheadCompleted on the captured context, carrying the DataSet inside
        ''' the event args.
        ''' </summary>
        Private Sub OnfvGetGstSaleregheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetGstSaleregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetGstSaleregheadCompleted(Me, New fvGetGstSaleregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as fvGetGstSalereghead; only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGstSRETreghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGstSRETreghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String) As System.Data.DataSet
            ' Blocks until the reply arrives. The five strings are sent unvalidated, so date
            ' format checks happen only on the server.
            Dim results() As Object = Me.Invoke("fvGetGstSRETreghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetGstSRETregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String)
            Me.fvGetGstSRETregheadAsync(Scon, Dtfr, Dtto, Brcod, Unit, Nothing)
        End Sub
        
        ''' <summary>
        ''' Assigning the delegate only when it is Nothing avoids a new allocation on every call.
        ''' </summary>
        Public Overloads Sub fvGetGstSRETregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String, ByVal userState As Object)
            If (Me.fvGetGstSRETregheadOperationCompleted Is Nothing) Then
                Me.fvGetGstSRETregheadOperationCompleted = AddressOf Me.OnfvGetGstSRETregheadOperationCompleted
            End If
            ' Argument order mirrors the blocking method so both paths send identical messages.
            Me.InvokeAsync("fvGetGstSRETreghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit}, Me.fvGetGstSRETregheadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetGstSRETregheadOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the fetched DataSet is lost.
            If (Not (Me.fvGetGstSRETregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetGstSRETregheadCompleted(Me, New fvGetGstSRETregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Register-header query following the same Scon, Dtfr, Dtto, Brcod, Unit layout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGstPurchasereghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGstPurchasereghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String) As System.Data.DataSet
            ' A SOAP fault here becomes a SoapException thrown to the caller.
            Dim results() As Object = Me.Invoke("fvGetGstPurchasereghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetGstPurchaseregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String)
            Me.fvGetGstPurchaseregheadAsync(Scon, Dtfr, Dtto, Brcod, Unit, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply is delivered only through fvGetGstPurchaseregheadCompleted.
        ''' </summary>
        Public Overloads Sub fvGetGstPurchaseregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String, ByVal userState As Object)
            If (Me.fvGetGstPurchaseregheadOperationCompleted Is Nothing) Then
                Me.fvGetGstPurchaseregheadOperationCompleted = AddressOf Me.OnfvGetGstPurchaseregheadOperationCompleted
            End If
            ' InvokeAsync uses the delegate field set above to post completion back to the
            ' caller's context.
            Me.InvokeAsync("fvGetGstPurchasereghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit}, Me.fvGetGstPurchaseregheadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion arguments into fvGetGstPurchaseregheadCompletedEventArgs
        ''' before raising the event.
        ''' </summary>
        Private Sub OnfvGetGstPurchaseregheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetGstPurchaseregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetGstPurchaseregheadCompleted(Me, New fvGetGstPurchaseregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Last of the register-header queries, with the same five string parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGstPretreghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGstPretreghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String) As System.Data.DataSet
            ' Unit is a String here, while fvGetRptGstPRETR1B2B takes it as an Integer. The two
            ' are serialized differently.
            Dim results() As Object = Me.Invoke("fvGetGstPretreghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetGstPretregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String)
            Me.fvGetGstPretregheadAsync(Scon, Dtfr, Dtto, Brcod, Unit, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with the other asynchronous methods, subscribe to the Completed event before calling,
        ''' or the result is dropped.
        ''' </summary>
        Public Overloads Sub fvGetGstPretregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Unit As String, ByVal userState As Object)
            If (Me.fvGetGstPretregheadOperationCompleted Is Nothing) Then
                Me.fvGetGstPretregheadOperationCompleted = AddressOf Me.OnfvGetGstPretregheadOperationCompleted
            End If
            Me.InvokeAsync("fvGetGstPretreghead", New Object() {Scon, Dtfr, Dtto, Brcod, Unit}, Me.fvGetGstPretregheadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetGstPretreghead, with the same subscriber check and argument
        ''' forwarding as the others.
        ''' </summary>
        Private Sub OnfvGetGstPretregheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetGstPretregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetGstPretregheadCompleted(Me, New fvGetGstPretregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only four parameters, with no unit or option value, so the array passed to Invoke
        ''' has four elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstR1B2B", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstR1B2B(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            ' The array length must match the parameter count. An extra or missing value breaks
            ' the positional mapping.
            Dim results() As Object = Me.Invoke("fvGetRptGstR1B2B", New Object() {sConnStr, FromDt, ToDt, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRptGstR1B2BAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptGstR1B2BAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overload carrying userState. The shorter overload above passes Nothing in its place.
        ''' </summary>
        Public Overloads Sub fvGetRptGstR1B2BAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptGstR1B2BOperationCompleted Is Nothing) Then
                Me.fvGetRptGstR1B2BOperationCompleted = AddressOf Me.OnfvGetRptGstR1B2BOperationCompleted
            End If
            ' Four arguments plus the completion delegate and userState; the delegate is never
            ' Nothing here.
            Me.InvokeAsync("fvGetRptGstR1B2B", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetRptGstR1B2BOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetRptGstR1B2BCompleted with the returned DataSet, error and cancellation flag.
        ''' </summary>
        Private Sub OnfvGetRptGstR1B2BOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstR1B2BCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstR1B2BCompleted(Me, New fvGetRptGstR1B2BCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unit is an Integer in this operation, so it is written as a number element rather than
        ''' text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstPRETR1B2B", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstPRETR1B2B(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As Integer) As System.Data.DataSet
            ' Boxing the Integer into the Object array keeps its type, letting the serializer emit
            ' it as an int.
            Dim results() As Object = Me.Invoke("fvGetRptGstPRETR1B2B", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRptGstPRETR1B2BAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As Integer)
            Me.fvGetRptGstPRETR1B2BAsync(sConnStr, FromDt, ToDt, Brcod, Unit, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async signature keeps Unit as Integer to match the blocking method.
        ''' </summary>
        Public Overloads Sub fvGetRptGstPRETR1B2BAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As Integer, ByVal userState As Object)
            If (Me.fvGetRptGstPRETR1B2BOperationCompleted Is Nothing) Then
                Me.fvGetRptGstPRETR1B2BOperationCompleted = AddressOf Me.OnfvGetRptGstPRETR1B2BOperationCompleted
            End If
            ' The same five values in the same order as the blocking call.
            Me.InvokeAsync("fvGetRptGstPRETR1B2B", New Object() {sConnStr, FromDt, ToDt, Brcod, Unit}, Me.fvGetRptGstPRETR1B2BOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion data for fvGetRptGstPRETR1B2B to its own event only.
        ''' </summary>
        Private Sub OnfvGetRptGstPRETR1B2BOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstPRETR1B2BCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstPRETR1B2BCompleted(Me, New fvGetRptGstPRETR1B2BCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds an SC string after the branch code. Its meaning is decided by the service, and it
        ''' is sent exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstR1CDNUR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstR1CDNUR(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal SC As String) As System.Data.DataSet
            ' The order sConnStr, FromDt, ToDt, Brcod, SC must match the parameter list, since
            ' Invoke maps values by position.
            Dim results() As Object = Me.Invoke("fvGetRptGstR1CDNUR", New Object() {sConnStr, FromDt, ToDt, Brcod, SC})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState for callers that do not need to correlate replies.
        ''' </summary>
        Public Overloads Sub fvGetRptGstR1CDNURAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal SC As String)
            Me.fvGetRptGstR1CDNURAsync(sConnStr, FromDt, ToDt, Brcod, SC, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the CDNUR query without blocking. The result reaches the caller only through
        ''' fvGetRptGstR1CDNURCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRptGstR1CDNURAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal SC As String, ByVal userState As Object)
            If (Me.fvGetRptGstR1CDNUROperationCompleted Is Nothing) Then
                ' Binds the shared completion delegate once. Later calls on this instance reuse
                ' it.
                Me.fvGetRptGstR1CDNUROperationCompleted = AddressOf Me.OnfvGetRptGstR1CDNUROperationCompleted
            End If
            ' Queues the request with the captured context so completion is raised where the call
            ' was made.
            Me.InvokeAsync("fvGetRptGstR1CDNUR", New Object() {sConnStr, FromDt, ToDt, Brcod, SC}, Me.fvGetRptGstR1CDNUROperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
