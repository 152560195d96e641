' Extends the SOAP client proxy with remote operations that each send one or two strings and get
' back a single Double. Each synchronous function hands its arguments to Invoke under the
' operation's name and unboxes the first result. The asynchronous overloads start the same request
' through InvokeAsync, and the shorter overload forwards with a Nothing user state. For the
' asynchronous path, a per-operation callback delegate is created on first use and cached in a
' field. The base class calls that delegate when the reply arrives, and the delegate repackages
' the generic completion data into a typed Completed event. A caller using the async overloads
' must attach the matching Completed handler before the reply returns, or the outcome is
' discarded.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMPayVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMPayVou(ByVal Pwd As String) As Double
            ' Invoke finds the SOAP method description by this name on the proxy type, so the
            ' string must match the function's own name. It serializes Pwd as a child of the
            ' wrapped request element, blocks until the reply arrives, and throws a SoapException
            ' on a server fault instead of returning.
            Dim results() As Object = Me.Invoke("fvGetLastMPayVou", New Object() {Pwd})
            ' The response array holds the return value at index 0, followed by any out
            ' parameters. This operation has none, so only element 0 is read and unboxed to
            ' Double.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMPayVouAsync(ByVal Pwd As String)
            ' With Nothing as the user state, completion events from this overload cannot be told
            ' apart by UserState when several requests overlap.
            Me.fvGetLastMPayVouAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMPayVouAsync(ByVal Pwd As String, ByVal userState As Object)
            ' The callback delegate is built once, on the first async call, and then reused by
            ' later calls on this proxy instance instead of being recreated per request.
            If (Me.fvGetLastMPayVouOperationCompleted Is Nothing) Then
                Me.fvGetLastMPayVouOperationCompleted = AddressOf Me.OnfvGetLastMPayVouOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later passes an InvokeCompletedEventArgs
            ' to the cached callback, normally on the synchronization context captured when the
            ' call started, so handlers in a UI thread need no marshaling.
            Me.InvokeAsync("fvGetLastMPayVou", New Object() {Pwd}, Me.fvGetLastMPayVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This completion callback is shared by all fvGetLastMPayVouAsync calls on this instance.
        ''' Its parameter is typed Object because the delegate type used by InvokeAsync requires
        ''' that signature.
        ''' </summary>
        Private Sub OnfvGetLastMPayVouOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing delegate. When no handler is attached, no event-args
            ' object is created, and the result or error of the call is dropped without notice.
            If (Not (Me.fvGetLastMPayVouCompletedEvent) Is Nothing) Then
                ' The cast holds for requests started above, because the base class hands this
                ' callback the InvokeCompletedEventArgs it built for the finished call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args. Handlers
                ' should test Error and Cancelled before reading the value, since a failed or
                ' cancelled call produced no return value.
                RaiseEvent fvGetLastMPayVouCompleted(Me, New fvGetLastMPayVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMPDCOUTVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMPDCOUTVou(ByVal Pwd As String) As Double
            ' Follows the same single-string pattern as fvGetLastMPayVou. With the wrapped
            ' parameter style, the request element carrying the argument is named after the
            ' parameter, so renaming Pwd changes what the service receives.
            Dim results() As Object = Me.Invoke("fvGetLastMPDCOUTVou", New Object() {Pwd})
            ' CType only unboxes here, because the serializer has already turned the response's
            ' return element into a Double, as declared by the function's return type.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMPDCOUTVouAsync(ByVal Pwd As String)
            ' Forwards with a Nothing user state, so this request cannot be matched by UserState
            ' when its completion event fires.
            Me.fvGetLastMPDCOUTVouAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMPDCOUTVouAsync(ByVal Pwd As String, ByVal userState As Object)
            ' On the first async call this field is still Nothing. Later calls find it set and
            ' skip the assignment.
            If (Me.fvGetLastMPDCOUTVouOperationCompleted Is Nothing) Then
                Me.fvGetLastMPDCOUTVouOperationCompleted = AddressOf Me.OnfvGetLastMPDCOUTVouOperationCompleted
            End If
            ' The argument array is matched by position against the parameters of the synchronous
            ' fvGetLastMPDCOUTVou, which InvokeAsync finds by this same name string.
            Me.InvokeAsync("fvGetLastMPDCOUTVou", New Object() {Pwd}, Me.fvGetLastMPDCOUTVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastMPDCOUTVouOperationCompleted(ByVal arg As Object)
            ' When there are no subscribers the call's outcome is discarded, and no args object is
            ' created.
            If (Not (Me.fvGetLastMPDCOUTVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Converts the base class's untyped completion data into the operation-specific
                ' args before raising the event, with the sender set to this proxy.
                RaiseEvent fvGetLastMPDCOUTVouCompleted(Me, New fvGetLastMPDCOUTVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMRctVou(ByVal Pwd As String) As Double
            ' Sends Pwd under the fvGetLastMRctVou operation and waits for the reply. A transport
            ' failure or SOAP fault surfaces as an exception, not as a special return value.
            Dim results() As Object = Me.Invoke("fvGetLastMRctVou", New Object() {Pwd})
            ' Reads only the first result slot, because the operation declares no out parameters.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMRctVouAsync(ByVal Pwd As String)
            ' The short overload exists for callers that run one request at a time and need no
            ' state to correlate replies.
            Me.fvGetLastMRctVouAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMRctVouAsync(ByVal Pwd As String, ByVal userState As Object)
            ' Reuses one cached delegate for all fvGetLastMRctVou async requests on this instance,
            ' so overlapping calls share this callback.
            If (Me.fvGetLastMRctVouOperationCompleted Is Nothing) Then
                Me.fvGetLastMRctVouOperationCompleted = AddressOf Me.OnfvGetLastMRctVouOperationCompleted
            End If
            ' userState travels through the base class unchanged and comes back in the completion
            ' args, which lets overlapping requests be matched to their results.
            Me.InvokeAsync("fvGetLastMRctVou", New Object() {Pwd}, Me.fvGetLastMRctVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastMRctVouOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.fvGetLastMRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the base class's Results array, the error, the cancelled
                ' flag and the caller's state for fvGetLastMRctVou.
                RaiseEvent fvGetLastMRctVouCompleted(Me, New fvGetLastMRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMRctVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMRctVouZENNOMEX(ByVal Pwd As String) As Double
            ' The name string selects the method description, so it must stay identical to
            ' fvGetLastMRctVouZENNOMEX. A mismatch makes Invoke fail before any request is sent.
            Dim results() As Object = Me.Invoke("fvGetLastMRctVouZENNOMEX", New Object() {Pwd})
            ' Unboxes the single Double returned by the operation.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMRctVouZENNOMEXAsync(ByVal Pwd As String)
            ' Forwards with no user state to the overload that sets up the callback.
            Me.fvGetLastMRctVouZENNOMEXAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMRctVouZENNOMEXAsync(ByVal Pwd As String, ByVal userState As Object)
            ' Creates the fvGetLastMRctVouZENNOMEX completion delegate lazily, so only operations
            ' actually called asynchronously allocate one.
            If (Me.fvGetLastMRctVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetLastMRctVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetLastMRctVouZENNOMEXOperationCompleted
            End If
            ' Starts the request without waiting. The result arrives only through the
            ' fvGetLastMRctVouZENNOMEXCompleted event.
            Me.InvokeAsync("fvGetLastMRctVouZENNOMEX", New Object() {Pwd}, Me.fvGetLastMRctVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastMRctVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' With nothing subscribed, the finished call is ignored, including any error it
            ' carries.
            If (Not (Me.fvGetLastMRctVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with this proxy as sender and the copied completion data
                ' as args.
                RaiseEvent fvGetLastMRctVouZENNOMEXCompleted(Me, New fvGetLastMRctVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMPAYVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMPAYVouZENNOMEX(ByVal Pwd As String) As Double
            ' Same single-Pwd request shape as the other operations here, sent under the
            ' fvGetLastMPAYVouZENNOMEX name.
            Dim results() As Object = Me.Invoke("fvGetLastMPAYVouZENNOMEX", New Object() {Pwd})
            ' Returns the first response slot as a Double.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMPAYVouZENNOMEXAsync(ByVal Pwd As String)
            ' Passes Nothing as the user state to the fuller overload.
            Me.fvGetLastMPAYVouZENNOMEXAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMPAYVouZENNOMEXAsync(ByVal Pwd As String, ByVal userState As Object)
            ' The field remains set for the life of the proxy instance once assigned, so this
            ' branch runs at most once per instance under single-threaded use.
            If (Me.fvGetLastMPAYVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetLastMPAYVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetLastMPAYVouZENNOMEXOperationCompleted
            End If
            ' Packs Pwd as the only argument, matching the one-parameter signature of the
            ' synchronous fvGetLastMPAYVouZENNOMEX.
            Me.InvokeAsync("fvGetLastMPAYVouZENNOMEX", New Object() {Pwd}, Me.fvGetLastMPAYVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastMPAYVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' This check sits on the completion path, so handlers attached after the reply has
            ' been processed miss that result.
            If (Not (Me.fvGetLastMPAYVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is passed through as is. Error and Cancelled decide whether
                ' the Results array holds a usable value.
                RaiseEvent fvGetLastMPAYVouZENNOMEXCompleted(Me, New fvGetLastMPAYVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMJVCREDITVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMJVCREDITVou(ByVal Pwd As String) As Double
            ' Requests the fvGetLastMJVCREDITVou value and blocks the calling thread until the
            ' service answers or the proxy's timeout ends the call.
            Dim results() As Object = Me.Invoke("fvGetLastMJVCREDITVou", New Object() {Pwd})
            ' The service reply is deserialized before this line, so only unboxing remains.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMJVCREDITVouAsync(ByVal Pwd As String)
            ' Forwards with no correlation state.
            Me.fvGetLastMJVCREDITVouAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMJVCREDITVouAsync(ByVal Pwd As String, ByVal userState As Object)
            ' Wires the fvGetLastMJVCREDITVou callback on first use only.
            If (Me.fvGetLastMJVCREDITVouOperationCompleted Is Nothing) Then
                Me.fvGetLastMJVCREDITVouOperationCompleted = AddressOf Me.OnfvGetLastMJVCREDITVouOperationCompleted
            End If
            ' The call runs in the background, and its outcome reaches callers only through the
            ' Completed event.
            Me.InvokeAsync("fvGetLastMJVCREDITVou", New Object() {Pwd}, Me.fvGetLastMJVCREDITVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastMJVCREDITVouOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is listening.
            If (Not (Me.fvGetLastMJVCREDITVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the base completion args into the fvGetLastMJVCREDITVou-specific
                ' type.
                RaiseEvent fvGetLastMJVCREDITVouCompleted(Me, New fvGetLastMJVCREDITVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastACVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastACVou(ByVal Pwd As String, ByVal Typ As String) As Double
            ' Of the operations shown, this one alone takes two arguments. Invoke pairs array
            ' positions with parameters by index, so swapping Pwd and Typ would send each value
            ' under the other's element name.
            Dim results() As Object = Me.Invoke("fvGetLastACVou", New Object() {Pwd, Typ})
            ' Still one Double comes back, taken from slot 0 of the response.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastACVouAsync(ByVal Pwd As String, ByVal Typ As String)
            ' Forwards both arguments in the same order and adds a Nothing user state.
            Me.fvGetLastACVouAsync(Pwd, Typ, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastACVouAsync(ByVal Pwd As String, ByVal Typ As String, ByVal userState As Object)
            ' Creates the fvGetLastACVou callback once per proxy instance.
            If (Me.fvGetLastACVouOperationCompleted Is Nothing) Then
                Me.fvGetLastACVouOperationCompleted = AddressOf Me.OnfvGetLastACVouOperationCompleted
            End If
            ' The argument order must match the synchronous fvGetLastACVou signature, for the same
            ' positional reason as in that function.
            Me.InvokeAsync("fvGetLastACVou", New Object() {Pwd, Typ}, Me.fvGetLastACVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastACVouOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when the event has no subscribers.
            If (Not (Me.fvGetLastACVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both Pwd and Typ are absent from the args; only the result, error, cancel flag
                ' and user state come back, so callers needing Typ must pass it as userState.
                RaiseEvent fvGetLastACVouCompleted(Me, New fvGetLastACVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastBRVOUMCR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastBRVOUMCR(ByVal Pwd As String) As Double
            ' Sends Pwd under the fvGetLastBRVOUMCR name and waits for the single Double reply.
            Dim results() As Object = Me.Invoke("fvGetLastBRVOUMCR", New Object() {Pwd})
            ' Unboxes the return value from slot 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastBRVOUMCRAsync(ByVal Pwd As String)
            ' Uses Nothing for user state, as in the other short overloads.
            Me.fvGetLastBRVOUMCRAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastBRVOUMCRAsync(ByVal Pwd As String, ByVal userState As Object)
            ' Assigns the fvGetLastBRVOUMCR completion delegate the first time an async call is
            ' made.
            If (Me.fvGetLastBRVOUMCROperationCompleted Is Nothing) Then
                Me.fvGetLastBRVOUMCROperationCompleted = AddressOf Me.OnfvGetLastBRVOUMCROperationCompleted
            End If
            ' Queues the request and returns at once. The cached delegate runs when the reply or a
            ' failure arrives.
            Me.InvokeAsync("fvGetLastBRVOUMCR", New Object() {Pwd}, Me.fvGetLastBRVOUMCROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastBRVOUMCROperationCompleted(ByVal arg As Object)
            ' Nothing is raised when there is no listener.
            If (Not (Me.fvGetLastBRVOUMCRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetLastBRVOUMCRCompleted with data copied from the base args.
                RaiseEvent fvGetLastBRVOUMCRCompleted(Me, New fvGetLastBRVOUMCRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastBRVOUMDR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastBRVOUMDR(ByVal Pwd As String) As Double
            ' Same request shape as fvGetLastBRVOUMCR but under its own operation name, so the two
            ' calls reach different server methods.
            Dim results() As Object = Me.Invoke("fvGetLastBRVOUMDR", New Object() {Pwd})
            ' Takes the first result element as the Double return value.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastBRVOUMDRAsync(ByVal Pwd As String)
            ' Forwards with no user state.
            Me.fvGetLastBRVOUMDRAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastBRVOUMDRAsync(ByVal Pwd As String, ByVal userState As Object)
            ' Lazily creates and caches the fvGetLastBRVOUMDR callback delegate.
            If (Me.fvGetLastBRVOUMDROperationCompleted Is Nothing) Then
                Me.fvGetLastBRVOUMDROperationCompleted = AddressOf Me.OnfvGetLastBRVOUMDROperationCompleted
            End If
            ' Starts the fvGetLastBRVOUMDR request without blocking the caller.
            Me.InvokeAsync("fvGetLastBRVOUMDR", New Object() {Pwd}, Me.fvGetLastBRVOUMDROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastBRVOUMDROperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing subscribes, which discards the reply.
            If (Not (Me.fvGetLastBRVOUMDRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the base completion data and raises the event.
                RaiseEvent fvGetLastBRVOUMDRCompleted(Me, New fvGetLastBRVOUMDRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMJVDEBITVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMJVDEBITVou(ByVal Pwd As String) As Double
            ' Issues the fvGetLastMJVDEBITVou request synchronously with Pwd as the only argument.
            Dim results() As Object = Me.Invoke("fvGetLastMJVDEBITVou", New Object() {Pwd})
            ' The reply's return element has already been read as a Double, so this line only
            ' unboxes.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMJVDEBITVouAsync(ByVal Pwd As String)
            ' Short overload with no correlation state.
            Me.fvGetLastMJVDEBITVouAsync(Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastMJVDEBITVouAsync(ByVal Pwd As String, ByVal userState As Object)
            ' Builds the fvGetLastMJVDEBITVou delegate only when it has not been created yet.
            If (Me.fvGetLastMJVDEBITVouOperationCompleted Is Nothing) Then
                Me.fvGetLastMJVDEBITVouOperationCompleted = AddressOf Me.OnfvGetLastMJVDEBITVouOperationCompleted
            End If
            ' Runs the request asynchronously, and the cached delegate receives the outcome.
            Me.InvokeAsync("fvGetLastMJVDEBITVou", New Object() {Pwd}, Me.fvGetLastMJVDEBITVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastMJVDEBITVouOperationCompleted(ByVal arg As Object)
            ' No handler means no args object and no notification.
            If (Not (Me.fvGetLastMJVDEBITVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event carrying the result, error, cancel flag and caller state.
                RaiseEvent fvGetLastMJVDEBITVouCompleted(Me, New fvGetLastMJVDEBITVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastPUVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastPUVou(ByVal sCons As String) As Double
            ' From here the operations take sCons instead of Pwd. Under the wrapped parameter
            ' style, the request element is named sCons, so the server must expect that name.
            Dim results() As Object = Me.Invoke("fvGetLastPUVou", New Object() {sCons})
            ' Returns the single Double from slot 0 of the response.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastPUVouAsync(ByVal sCons As String)
            ' Forwards sCons with no user state.
            Me.fvGetLastPUVouAsync(sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastPUVouAsync(ByVal sCons As String, ByVal userState As Object)
            ' Caches the fvGetLastPUVou callback on first use.
            If (Me.fvGetLastPUVouOperationCompleted Is Nothing) Then
                Me.fvGetLastPUVouOperationCompleted = AddressOf Me.OnfvGetLastPUVouOperationCompleted
            End If
            ' Sends sCons as the sole argument, in line with the synchronous fvGetLastPUVou
            ' signature.
            Me.InvokeAsync("fvGetLastPUVou", New Object() {sCons}, Me.fvGetLastPUVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastPUVouOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the result is discarded.
            If (Not (Me.fvGetLastPUVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the fvGetLastPUVou event with the copied completion data.
                RaiseEvent fvGetLastPUVouCompleted(Me, New fvGetLastPUVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastCLVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastCLVou(ByVal sCons As String) As Double
            ' Requests fvGetLastCLVou with sCons and waits for the answer.
            Dim results() As Object = Me.Invoke("fvGetLastCLVou", New Object() {sCons})
            ' Unboxes the first result element.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastCLVouAsync(ByVal sCons As String)
            ' Uses no user state, so overlapping requests cannot be told apart.
            Me.fvGetLastCLVouAsync(sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastCLVouAsync(ByVal sCons As String, ByVal userState As Object)
            ' Creates the fvGetLastCLVou callback once and reuses it for later calls.
            If (Me.fvGetLastCLVouOperationCompleted Is Nothing) Then
                Me.fvGetLastCLVouOperationCompleted = AddressOf Me.OnfvGetLastCLVouOperationCompleted
            End If
            ' Non-blocking start. The result comes back only through fvGetLastCLVouCompleted.
            Me.InvokeAsync("fvGetLastCLVou", New Object() {sCons}, Me.fvGetLastCLVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastCLVouOperationCompleted(ByVal arg As Object)
            ' Raises nothing when there are no subscribers.
            If (Not (Me.fvGetLastCLVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data in the fvGetLastCLVou args type.
                RaiseEvent fvGetLastCLVouCompleted(Me, New fvGetLastCLVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastAPVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastAPVou(ByVal sCons As String) As Double
            ' Calls fvGetLastAPVou with sCons and blocks until the service answers or faults.
            Dim results() As Object = Me.Invoke("fvGetLastAPVou", New Object() {sCons})
            ' Takes the Double from the first response slot.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastAPVouAsync(ByVal sCons As String)
            ' Forwards with Nothing as the user state.
            Me.fvGetLastAPVouAsync(sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastAPVouAsync(ByVal sCons As String, ByVal userState As Object)
            ' Sets up the fvGetLastAPVou callback lazily.
            If (Me.fvGetLastAPVouOperationCompleted Is Nothing) Then
                Me.fvGetLastAPVouOperationCompleted = AddressOf Me.OnfvGetLastAPVouOperationCompleted
            End If
            ' Queues the request, and the cached callback handles the reply.
            Me.InvokeAsync("fvGetLastAPVou", New Object() {sCons}, Me.fvGetLastAPVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastAPVouOperationCompleted(ByVal arg As Object)
            ' A missing handler means the outcome is dropped.
            If (Not (Me.fvGetLastAPVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed fvGetLastAPVou event for subscribers.
                RaiseEvent fvGetLastAPVouCompleted(Me, New fvGetLastAPVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastAPPPRODUCTIONVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastAPPPRODUCTIONVou(ByVal sCons As String) As Double
            ' Sends sCons under the fvGetLastAPPPRODUCTIONVou name. The string must match this
            ' function's name exactly for Invoke to find the method description.
            Dim results() As Object = Me.Invoke("fvGetLastAPPPRODUCTIONVou", New Object() {sCons})
            ' Unboxes the returned Double from slot 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastAPPPRODUCTIONVouAsync(ByVal sCons As String)
            ' Short form without user state.
            Me.fvGetLastAPPPRODUCTIONVouAsync(sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastAPPPRODUCTIONVouAsync(ByVal sCons As String, ByVal userState As Object)
            ' First async use creates the delegate, and later uses reuse it.
            If (Me.fvGetLastAPPPRODUCTIONVouOperationCompleted Is Nothing) Then
                Me.fvGetLastAPPPRODUCTIONVouOperationCompleted = AddressOf Me.OnfvGetLastAPPPRODUCTIONVouOperationCompleted
            End If
            ' Starts the fvGetLastAPPPRODUCTIONVou request asynchronously with sCons.
            Me.InvokeAsync("fvGetLastAPPPRODUCTIONVou", New Object() {sCons}, Me.fvGetLastAPPPRODUCTIONVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastAPPPRODUCTIONVouOperationCompleted(ByVal arg As Object)
            ' No event args are built unless a handler listens.
            If (Not (Me.fvGetLastAPPPRODUCTIONVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base completion data into the operation-specific args and raises the
                ' event.
                RaiseEvent fvGetLastAPPPRODUCTIONVouCompleted(Me, New fvGetLastAPPPRODUCTIONVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastPRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastPRVou(ByVal sCons As String) As Double
            ' Calls fvGetLastPRVou with sCons, waits for the reply, and throws on fault or
            ' transport failure.
            Dim results() As Object = Me.Invoke("fvGetLastPRVou", New Object() {sCons})
            ' The Double return value is read from the first response element.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastPRVouAsync(ByVal sCons As String)
            ' Passes Nothing as the user state to the fuller overload, so callers cannot correlate
            ' this request by UserState.
            Me.fvGetLastPRVouAsync(sCons, Nothing)
        End Sub
        
    End Class
    
End Namespace
