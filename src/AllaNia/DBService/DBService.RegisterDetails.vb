' Client-side SOAP proxy members that call a remote web service for register listings,
' per-document detail datasets, a report and last voucher numbers. Each operation comes as a
' blocking function and a pair of Async overloads. The blocking function passes the operation name
' and a positional argument array to Invoke and casts the first returned object. The Async
' overloads start InvokeAsync with a completion delegate that is cached per operation, and the
' matching On...Completed handler wraps the framework's InvokeCompletedEventArgs in an
' operation-specific args object. That handler then raises the operation's event, but only when
' something is subscribed to it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub fvGetPurgchageregBillwiseAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and reused afterwards, so
            ' every pending call of this operation on this instance completes through the same
            ' callback.
            If (Me.fvGetPurgchageregBillwiseOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so the proxy stays reachable until each
                ' pending call completes.
                Me.fvGetPurgchageregBillwiseOperationCompleted = AddressOf Me.OnfvGetPurgchageregBillwiseOperationCompleted
            End If
            ' The array has six entries, indexes 0 to 5, in the same order as the parameters. The
            ' framework looks up the operation's SOAP metadata by the name string and maps the
            ' values by position, so reordering the array or renaming the proxy method without the
            ' string breaks the call. userState is handed back unchanged in the completion args.
            Me.InvokeAsync("fvGetPurgchageregBillwise", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetPurgchageregBillwiseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call finishes, whether it succeeded, failed or was cancelled.
        ''' InvokeAsync routes it through the operation context it captured, so it normally runs on
        ''' the caller's synchronization context.
        ''' </summary>
        Private Sub OnfvGetPurgchageregBillwiseOperationCompleted(ByVal arg As Object)
            ' In VB a Public Event has a hidden backing field named after the event with Event
            ' appended. Nothing there means no handler is attached, so the completion is dropped
            ' without building any args.
            If (Not (Me.fvGetPurgchageregBillwiseCompletedEvent Is Nothing)) Then
                ' The cast depends on InvokeAsync always passing an InvokeCompletedEventArgs to
                ' the completion delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied through unchanged. A
                ' subscriber should check Error and Cancelled before using the result, because a
                ' fault or a cancellation arrives here rather than as an exception thrown at the
                ' caller.
                RaiseEvent fvGetPurgchageregBillwiseCompleted(Me, New fvGetPurgchageregBillwiseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDCPENDING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDCPENDING(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Invoke blocks until the response arrives and throws on a SOAP fault or transport
            ' error, so the cast below runs only after a successful reply.
            Dim results() As Object = Me.Invoke("fvGetDCPENDING", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            ' Element 0 of the results array is the operation's return value. If the response
            ' carries no dataset, CType leaves it Nothing and the caller receives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDCPENDINGAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            ' Passing Nothing as userState leaves the completion event no way to tell this call
            ' apart from other pending ones. It also means CancelAsync cannot cancel it by its own
            ' key.
            Me.fvGetDCPENDINGAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDCPENDINGAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The callback is cached in its own field, separate from the other operations, so each
            ' event fires only for completions of its own operation.
            If (Me.fvGetDCPENDINGOperationCompleted Is Nothing) Then
                ' The handler is assigned before InvokeAsync starts, so the completion always
                ' finds a target.
                Me.fvGetDCPENDINGOperationCompleted = AddressOf Me.OnfvGetDCPENDINGOperationCompleted
            End If
            ' The arguments go out in the same six-position order as the blocking version.
            ' userState is also the key CancelAsync uses to cancel this specific call.
            Me.InvokeAsync("fvGetDCPENDING", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetDCPENDINGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion target for the asynchronous form of the blocking function above.
        ''' It never throws on a failed call, because the failure travels inside the args.
        ''' </summary>
        Private Sub OnfvGetDCPENDINGOperationCompleted(ByVal arg As Object)
            ' Skipping the raise when there are no subscribers also skips allocating the typed
            ' args.
            If (Not (Me.fvGetDCPENDINGCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args take the whole Results array, and the dataset is element 0, as in
                ' the blocking call.
                RaiseEvent fvGetDCPENDINGCompleted(Me, New fvGetDCPENDINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPurchaseRetreg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPurchaseRetreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' This uses the same six-argument shape as the other date-range calls. Both dates
            ' travel as strings, so whatever text the caller formats is sent unparsed.
            Dim results() As Object = Me.Invoke("fvGetPurchaseRetreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            ' No conversion or validation happens on the dataset; a Nothing reply passes straight
            ' to the caller.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPurchaseRetregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            ' This is a convenience overload that forwards with a Nothing user state to the full
            ' overload below.
            Me.fvGetPurchaseRetregAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPurchaseRetregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The lazily assigned callback lets an instance that only uses the blocking calls
            ' never allocate this delegate.
            If (Me.fvGetPurchaseRetregOperationCompleted Is Nothing) Then
                Me.fvGetPurchaseRetregOperationCompleted = AddressOf Me.OnfvGetPurchaseRetregOperationCompleted
            End If
            ' The call returns before any network I/O completes, and the outcome is reported only
            ' through the completion event.
            Me.InvokeAsync("fvGetPurchaseRetreg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetPurchaseRetregOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework invokes this once per finished asynchronous call of this operation.
        ''' </summary>
        Private Sub OnfvGetPurchaseRetregOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result of the asynchronous call is discarded.
            If (Not (Me.fvGetPurchaseRetregCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The UserState from the originating call is passed back so a handler can match
                ' this completion to its request.
                RaiseEvent fvGetPurchaseRetregCompleted(Me, New fvGetPurchaseRetregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPurgchageregdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPurgchageregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' The five arguments, a connection string, a numeric identifier, a branch value and
            ' two credentials, are sent in declaration order. iD is boxed as a Double, so a value
            ' such as 42 is serialized as a Double.
            Dim results() As Object = Me.Invoke("fvGetPurgchageregdet", New Object() {Scon, iD, brcod, Usr, Pwd})
            ' A fault surfaces as an exception from Invoke above and never reaches this cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPurgchageregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with Nothing as the user state; results arrive only through the completion
            ' event.
            Me.fvGetPurgchageregdetAsync(Scon, iD, brcod, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPurgchageregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The delegate check and assignment are not synchronized, and starting calls from
            ' several threads at once could create the delegate more than once. Each copy points
            ' at the same method, so completions still reach the one handler.
            If (Me.fvGetPurgchageregdetOperationCompleted Is Nothing) Then
                Me.fvGetPurgchageregdetOperationCompleted = AddressOf Me.OnfvGetPurgchageregdetOperationCompleted
            End If
            ' The five-element array must keep the order Scon, iD, brcod, Usr, Pwd to line up with
            ' the blocking method's parameter list.
            Me.InvokeAsync("fvGetPurgchageregdet", New Object() {Scon, iD, brcod, Usr, Pwd}, Me.fvGetPurgchageregdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework's completion arguments into this operation's typed event
        ''' arguments.
        ''' </summary>
        Private Sub OnfvGetPurgchageregdetOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event makes this a no-op.
            If (Not (Me.fvGetPurgchageregdetCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy instance, so one handler can serve several proxies and
                ' still tell them apart.
                RaiseEvent fvGetPurgchageregdetCompleted(Me, New fvGetPurgchageregdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPurchaseretregdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPurchaseretregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' This is the same request shape as the other detail lookups: one numeric identifier
            ' plus branch and credentials.
            Dim results() As Object = Me.Invoke("fvGetPurchaseretregdet", New Object() {Scon, iD, brcod, Usr, Pwd})
            ' The first and only result is the dataset; this operation has no ByRef outputs.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPurchaseretregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String)
            ' This shorter overload exists so callers that do not track concurrent requests can
            ' omit the user state.
            Me.fvGetPurchaseretregdetAsync(Scon, iD, brcod, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPurchaseretregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The completion delegate is shared by every asynchronous call of this operation on
            ' this instance.
            If (Me.fvGetPurchaseretregdetOperationCompleted Is Nothing) Then
                Me.fvGetPurchaseretregdetOperationCompleted = AddressOf Me.OnfvGetPurchaseretregdetOperationCompleted
            End If
            ' A failure during the request is delivered later through the Error property of the
            ' completion args, not thrown here.
            Me.InvokeAsync("fvGetPurchaseretregdet", New Object() {Scon, iD, brcod, Usr, Pwd}, Me.fvGetPurchaseretregdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives completions for the asynchronous detail lookup above.
        ''' </summary>
        Private Sub OnfvGetPurchaseretregdetOperationCompleted(ByVal arg As Object)
            ' This checks for subscribers first so no typed args are built needlessly.
            If (Not (Me.fvGetPurchaseretregdetCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is forwarded whole, and a subscriber reads the dataset from
                ' the typed args.
                RaiseEvent fvGetPurchaseretregdetCompleted(Me, New fvGetPurchaseretregdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSretregdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSretregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Invoke serializes the arguments as literal document-style SOAP, using the attribute
            ' on this method to build the wrapped request element.
            Dim results() As Object = Me.Invoke("fvGetSretregdet", New Object() {Scon, iD, brcod, Usr, Pwd})
            ' A missing dataset in the reply reaches the caller as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSretregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with a Nothing user state.
            Me.fvGetSretregdetAsync(Scon, iD, brcod, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSretregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The field acts as a lazy cache, so the AddressOf delegate is allocated once per
            ' instance rather than per call.
            If (Me.fvGetSretregdetOperationCompleted Is Nothing) Then
                Me.fvGetSretregdetOperationCompleted = AddressOf Me.OnfvGetSretregdetOperationCompleted
            End If
            ' The operation name string is how the framework finds the SOAP metadata of the method
            ' above, so the two must stay identical.
            Me.InvokeAsync("fvGetSretregdet", New Object() {Scon, iD, brcod, Usr, Pwd}, Me.fvGetSretregdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion callback for the asynchronous form of the method above.
        ''' </summary>
        Private Sub OnfvGetSretregdetOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the completion is silently ignored.
            If (Not (Me.fvGetSretregdetCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged for the subscriber to
                ' inspect.
                RaiseEvent fvGetSretregdetCompleted(Me, New fvGetSretregdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalregdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' The call is synchronous, so the calling thread waits for the full round trip.
            Dim results() As Object = Me.Invoke("fvGetSalregdet", New Object() {Scon, iD, brcod, Usr, Pwd})
            ' This returns the deserialized dataset from element 0 of the results.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSalregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with a Nothing user state to the overload below.
            Me.fvGetSalregdetAsync(Scon, iD, brcod, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSalregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The delegate is created lazily on the first asynchronous use.
            If (Me.fvGetSalregdetOperationCompleted Is Nothing) Then
                Me.fvGetSalregdetOperationCompleted = AddressOf Me.OnfvGetSalregdetOperationCompleted
            End If
            ' The arguments are ordered to match the blocking method's parameters.
            Me.InvokeAsync("fvGetSalregdet", New Object() {Scon, iD, brcod, Usr, Pwd}, Me.fvGetSalregdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's notification when the asynchronous call ends.
        ''' </summary>
        Private Sub OnfvGetSalregdetOperationCompleted(ByVal arg As Object)
            ' This guards against raising an event nobody handles.
            If (Not (Me.fvGetSalregdetCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A subscriber gets the dataset, or the error or cancellation, through the typed
                ' args.
                RaiseEvent fvGetSalregdetCompleted(Me, New fvGetSalregdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDCregdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDCregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' This sends the same five-part request used by the other detail lookups.
            Dim results() As Object = Me.Invoke("fvGetDCregdet", New Object() {Scon, iD, brcod, Usr, Pwd})
            ' A Nothing reply stays Nothing after the cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDCregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with Nothing as the user state.
            Me.fvGetDCregdetAsync(Scon, iD, brcod, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDCregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The cached delegate avoids allocating a new callback on every asynchronous call.
            If (Me.fvGetDCregdetOperationCompleted Is Nothing) Then
                Me.fvGetDCregdetOperationCompleted = AddressOf Me.OnfvGetDCregdetOperationCompleted
            End If
            ' The call returns immediately, and completion is signalled through the matching
            ' event.
            Me.InvokeAsync("fvGetDCregdet", New Object() {Scon, iD, brcod, Usr, Pwd}, Me.fvGetDCregdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion callback for this operation only.
        ''' </summary>
        Private Sub OnfvGetDCregdetOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetDCregdetCompletedEvent Is Nothing)) Then
                ' The cast relies on the framework always supplying InvokeCompletedEventArgs here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises the operation-specific event with the copied completion state.
                RaiseEvent fvGetDCregdetCompleted(Me, New fvGetDCregdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRPTNonMov", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRPTNonMov(ByVal sConnStr As String, ByVal FromDt As String, ByRef Brcod As String, ByVal Grcod As String, ByVal Opt As String) As System.Data.DataSet
            ' Brcod is placed at index 2 of the request even though it is ByRef, so its current
            ' value is sent and the server's reply may replace it.
            Dim results() As Object = Me.Invoke("fvRPTNonMov", New Object() {sConnStr, FromDt, Brcod, Grcod, Opt})
            ' For a ByRef parameter, Invoke returns the updated value after the return value, so
            ' results has two entries: index 0 holds the dataset and index 1 holds the new Brcod.
            ' Whatever string the reply carries overwrites the caller's variable, even if it is
            ' unchanged.
            Brcod = CType(results(1),String)
            ' The dataset return value is read from index 0 after the ByRef value has been written
            ' back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvRPTNonMovAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal Brcod As String, ByVal Grcod As String, ByVal Opt As String)
            ' Unlike the blocking version, the asynchronous overloads take Brcod ByVal. Any value
            ' the server returns for it stays in the Results array passed to the completion event
            ' and does not reach the caller's variable.
            Me.fvRPTNonMovAsync(sConnStr, FromDt, Brcod, Grcod, Opt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvRPTNonMovAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal Brcod As String, ByVal Grcod As String, ByVal Opt As String, ByVal userState As Object)
            ' This lazily binds the completion callback for this report operation.
            If (Me.fvRPTNonMovOperationCompleted Is Nothing) Then
                Me.fvRPTNonMovOperationCompleted = AddressOf Me.OnfvRPTNonMovOperationCompleted
            End If
            ' The array carries Brcod's input value at index 2, in the same position as in the
            ' blocking call.
            Me.InvokeAsync("fvRPTNonMov", New Object() {sConnStr, FromDt, Brcod, Grcod, Opt}, Me.fvRPTNonMovOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion callback for the asynchronous report call.
        ''' </summary>
        Private Sub OnfvRPTNonMovOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.fvRPTNonMovCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds both the dataset and the returned Brcod in the same order as the
                ' blocking call, so the typed args can expose both.
                RaiseEvent fvRPTNonMovCompleted(Me, New fvRPTNonMovCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTFRregdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTFRregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' The transfer-register detail request uses the same five arguments as the other
            ' detail lookups.
            Dim results() As Object = Me.Invoke("fvGetTFRregdet", New Object() {Scon, iD, brcod, Usr, Pwd})
            ' This returns element 0 cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTFRregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with a Nothing user state.
            Me.fvGetTFRregdetAsync(Scon, iD, brcod, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTFRregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The callback is shared across all pending calls of this operation on this instance.
            If (Me.fvGetTFRregdetOperationCompleted Is Nothing) Then
                Me.fvGetTFRregdetOperationCompleted = AddressOf Me.OnfvGetTFRregdetOperationCompleted
            End If
            ' The request goes out asynchronously, with userState kept for correlation and
            ' cancellation.
            Me.InvokeAsync("fvGetTFRregdet", New Object() {Scon, iD, brcod, Usr, Pwd}, Me.fvGetTFRregdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This maps the framework completion to the typed event.
        ''' </summary>
        Private Sub OnfvGetTFRregdetOperationCompleted(ByVal arg As Object)
            ' No subscriber means nothing is raised.
            If (Not (Me.fvGetTFRregdetCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values are copied into the typed args.
                RaiseEvent fvGetTFRregdetCompleted(Me, New fvGetTFRregdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetQUOTEregdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetQUOTEregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' The request sends the identifier as a Double along with branch and credentials.
            Dim results() As Object = Me.Invoke("fvGetQUOTEregdet", New Object() {Scon, iD, brcod, Usr, Pwd})
            ' A Nothing reply stays Nothing after the cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetQUOTEregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards with Nothing as the user state.
            Me.fvGetQUOTEregdetAsync(Scon, iD, brcod, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetQUOTEregdetAsync(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The delegate is created once per instance.
            If (Me.fvGetQUOTEregdetOperationCompleted Is Nothing) Then
                Me.fvGetQUOTEregdetOperationCompleted = AddressOf Me.OnfvGetQUOTEregdetOperationCompleted
            End If
            ' The name string must match the blocking method above for the framework to find its
            ' SOAP metadata.
            Me.InvokeAsync("fvGetQUOTEregdet", New Object() {Scon, iD, brcod, Usr, Pwd}, Me.fvGetQUOTEregdetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion callback for this operation.
        ''' </summary>
        Private Sub OnfvGetQUOTEregdetOperationCompleted(ByVal arg As Object)
            ' The raise is skipped when no handler is attached.
            If (Not (Me.fvGetQUOTEregdetCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises the typed completion event.
                RaiseEvent fvGetQUOTEregdetCompleted(Me, New fvGetQUOTEregdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastPayVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastPayVou(ByVal sCons As String) As Double
            ' Only a connection string is sent; this operation takes no branch or credentials.
            Dim results() As Object = Me.Invoke("fvGetLastPayVou", New Object() {sCons})
            ' CType turns the boxed reply into a Double. If the deserialized value were Nothing,
            ' VB conversion would yield 0, so a reply of 125 comes back as 125.0 and an absent
            ' value comes back as 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastPayVouAsync(ByVal sCons As String)
            ' Forwards with a Nothing user state.
            Me.fvGetLastPayVouAsync(sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastPayVouAsync(ByVal sCons As String, ByVal userState As Object)
            ' The callback for this operation is bound lazily.
            If (Me.fvGetLastPayVouOperationCompleted Is Nothing) Then
                Me.fvGetLastPayVouOperationCompleted = AddressOf Me.OnfvGetLastPayVouOperationCompleted
            End If
            ' The single-element array holds just sCons.
            Me.InvokeAsync("fvGetLastPayVou", New Object() {sCons}, Me.fvGetLastPayVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion callback for the asynchronous last-voucher lookup.
        ''' </summary>
        Private Sub OnfvGetLastPayVouOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is subscribed.
            If (Not (Me.fvGetLastPayVouCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The numeric result is in Results, and a subscriber should check Error before
                ' reading it.
                RaiseEvent fvGetLastPayVouCompleted(Me, New fvGetLastPayVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastCUSORDERVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastCUSORDERVou(ByVal sCons As String, ByVal Brcod As String) As Double
            ' This sends two arguments in order: the connection string and then the branch value.
            Dim results() As Object = Me.Invoke("fvGetLastCUSORDERVou", New Object() {sCons, Brcod})
            ' The boxed reply is converted to Double the same way as in the previous voucher
            ' lookup.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastCUSORDERVouAsync(ByVal sCons As String, ByVal Brcod As String)
            ' Forwards with Nothing as the user state.
            Me.fvGetLastCUSORDERVouAsync(sCons, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastCUSORDERVouAsync(ByVal sCons As String, ByVal Brcod As String, ByVal userState As Object)
            ' The delegate is allocated on the first asynchronous call and reused afterwards.
            If (Me.fvGetLastCUSORDERVouOperationCompleted Is Nothing) Then
                Me.fvGetLastCUSORDERVouOperationCompleted = AddressOf Me.OnfvGetLastCUSORDERVouOperationCompleted
            End If
            ' The argument order sCons then Brcod must match the blocking method's parameters.
            Me.InvokeAsync("fvGetLastCUSORDERVou", New Object() {sCons, Brcod}, Me.fvGetLastCUSORDERVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion callback for the asynchronous order-voucher lookup.
        ''' </summary>
        Private Sub OnfvGetLastCUSORDERVouOperationCompleted(ByVal arg As Object)
            ' The completion is dropped if no handler is attached.
            If (Not (Me.fvGetLastCUSORDERVouCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The framework's completion values are passed on in the typed event args.
                RaiseEvent fvGetLastCUSORDERVouCompleted(Me, New fvGetLastCUSORDERVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
