' Wraps a remote SOAP web service for GST report queries and loyalty-program reads and writes,
' using the SoapHttpClientProtocol base to do the HTTP and XML work. Each operation has a blocking
' function that packs its arguments into an object array for Invoke and casts the first returned
' element. Each also has a pair of Async subs: the shorter one forwards with a Nothing user state,
' and the longer one binds a per-operation completion delegate once, then calls InvokeAsync. When
' a call finishes, a private completion handler unwraps the InvokeCompletedEventArgs and raises
' the matching Completed event, but only if a handler is attached. The delegate fields and event
' backing fields live on the instance, so they are shared by every call made through the same
' client object.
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
        
        ''' <summary>
        ''' Completion callback for the CDNUR operation. It takes a single Object because
        ''' InvokeAsync accepts a SendOrPostCallback. The base class supplies the finished call's
        ''' data through that parameter.
        ''' </summary>
        Private Sub OnfvGetRptGstR1CDNUROperationCompleted(ByVal arg As Object)
            ' CDNURCompletedEvent is the hidden backing field Visual Basic creates for the event.
            ' It is Nothing while no handler is attached. In that case the result is dropped, and
            ' so is any error or cancellation.
            If (Not (Me.fvGetRptGstR1CDNURCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs. Its Results holds the
                ' deserialized return values; when the call failed, Error is set instead.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A subscriber
                ' must check Error and Cancelled before reading the result, because Results
                ' carries no usable value after a failure.
                RaiseEvent fvGetRptGstR1CDNURCompleted(Me, New fvGetRptGstR1CDNURCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstR1CDNR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstR1CDNR(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the response arrives and returns the output
            ' values as an array. A SOAP fault or a transport failure is raised here as an
            ' exception rather than returned. The array must list the arguments in the same order
            ' as this method's parameters, because the serializer pairs values with the declared
            ' parameters by position.
            Dim results() As Object = Me.Invoke("fvGetRptGstR1CDNR", New Object() {sConnStr, FromDt, ToDt, Brcod})
            ' Element 0 holds the method's return value. If the response carries no dataset, the
            ' cast yields Nothing, so callers must allow for a null DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1CDNRAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            ' With Nothing as userState, this call has no token of its own for CancelAsync. It
            ' also cannot be told apart from other pending calls in the Completed handler.
            Me.fvGetRptGstR1CDNRAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1CDNRAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            ' The completion delegate is created on first use and stored on the instance. Later
            ' calls reuse it instead of allocating a new delegate each time.
            If (Me.fvGetRptGstR1CDNROperationCompleted Is Nothing) Then
                ' Binds the delegate to this operation's own handler, so the completion is routed
                ' to the CDNR Completed event and not to another operation's event.
                Me.fvGetRptGstR1CDNROperationCompleted = AddressOf Me.OnfvGetRptGstR1CDNROperationCompleted
            End If
            ' Returns at once without waiting for the server. The outcome arrives later through
            ' the handler bound above. userState is echoed back in the event arguments and is the
            ' key HttpWebClientProtocol.CancelAsync uses to cancel this call.
            Me.InvokeAsync("fvGetRptGstR1CDNR", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetRptGstR1CDNROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous CDNR request ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnfvGetRptGstR1CDNROperationCompleted(ByVal arg As Object)
            ' If no subscriber is attached, the completion is ignored without raising an error.
            If (Not (Me.fvGetRptGstR1CDNRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event's sender is this client instance, so one handler can serve several
                ' client objects and still tell them apart.
                RaiseEvent fvGetRptGstR1CDNRCompleted(Me, New fvGetRptGstR1CDNRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstR1HSN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstR1HSN(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            ' Takes the same four arguments as CDNR. Only the operation name differs, so the
            ' server chooses which report to build from the method it is asked for.
            Dim results() As Object = Me.Invoke("fvGetRptGstR1HSN", New Object() {sConnStr, FromDt, ToDt, Brcod})
            ' The result is cast straight to DataSet. A response element of another type would
            ' make this cast throw.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1HSNAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            ' Forwards with no user state. Results of overlapping HSN calls made this way can only
            ' be matched by the order they complete.
            Me.fvGetRptGstR1HSNAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1HSNAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            ' The null check keeps a single delegate per client object across any number of HSN
            ' requests.
            If (Me.fvGetRptGstR1HSNOperationCompleted Is Nothing) Then
                Me.fvGetRptGstR1HSNOperationCompleted = AddressOf Me.OnfvGetRptGstR1HSNOperationCompleted
            End If
            ' Sends the same four arguments as the blocking version, in the same order, so both
            ' forms reach the server identically.
            Me.InvokeAsync("fvGetRptGstR1HSN", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetRptGstR1HSNOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the HSN completion and hands it on only when someone is listening.
        ''' </summary>
        Private Sub OnfvGetRptGstR1HSNOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstR1HSNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new event-args object is built for each completion, so handlers do not share
                ' state between calls.
                RaiseEvent fvGetRptGstR1HSNCompleted(Me, New fvGetRptGstR1HSNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstR1HSNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstR1HSNEW(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As Integer) As System.Data.DataSet
            ' Opt is an Integer placed after Brcod as a fifth element. The client does not check
            ' its value; the server decides what each value selects.
            Dim results() As Object = Me.Invoke("fvGetRptGstR1HSNEW", New Object() {sConnStr, FromDt, ToDt, Brcod, Opt})
            ' As with the other report calls, a missing dataset in the reply comes back as
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1HSNEWAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As Integer)
            ' Passes Opt through unchanged and adds Nothing as the user state.
            Me.fvGetRptGstR1HSNEWAsync(sConnStr, FromDt, ToDt, Brcod, Opt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1HSNEWAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal userState As Object)
            ' The delegate is created once for this instance and then reused for every HSNEW call.
            If (Me.fvGetRptGstR1HSNEWOperationCompleted Is Nothing) Then
                Me.fvGetRptGstR1HSNEWOperationCompleted = AddressOf Me.OnfvGetRptGstR1HSNEWOperationCompleted
            End If
            ' The argument array must keep Opt in fifth position to line up with the blocking form
            ' and the declared parameters.
            Me.InvokeAsync("fvGetRptGstR1HSNEW", New Object() {sConnStr, FromDt, ToDt, Brcod, Opt}, Me.fvGetRptGstR1HSNEWOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for HSNEW. It mirrors the other handlers but raises only this
        ''' operation's event.
        ''' </summary>
        Private Sub OnfvGetRptGstR1HSNEWOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstR1HSNEWCompletedEvent) Is Nothing) Then
                ' The incoming Object is cast to the base class's completion type before its
                ' fields are read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptGstR1HSNEWCompleted(Me, New fvGetRptGstR1HSNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptHSNVALIDATE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptHSNVALIDATE(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String) As System.Data.DataSet
            ' Sends only the connection string and the date range, with no branch argument, so the
            ' array holds three elements. FromDt and ToDt are sent as text and are not parsed on
            ' the client; their format must be one the server accepts.
            Dim results() As Object = Me.Invoke("fvGetRptHSNVALIDATE", New Object() {sConnStr, FromDt, ToDt})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRptHSNVALIDATEAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String)
            ' Uses the three-argument shape and adds Nothing as the user state.
            Me.fvGetRptHSNVALIDATEAsync(sConnStr, FromDt, ToDt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRptHSNVALIDATEAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal userState As Object)
            ' The delegate is created lazily on the first asynchronous validate call and kept for
            ' later ones.
            If (Me.fvGetRptHSNVALIDATEOperationCompleted Is Nothing) Then
                Me.fvGetRptHSNVALIDATEOperationCompleted = AddressOf Me.OnfvGetRptHSNVALIDATEOperationCompleted
            End If
            ' Because the call is queued and returns at once, its date strings are checked by the
            ' server only after this method has returned.
            Me.InvokeAsync("fvGetRptHSNVALIDATE", New Object() {sConnStr, FromDt, ToDt}, Me.fvGetRptHSNVALIDATEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base-class completion into the typed HSNVALIDATE event.
        ''' </summary>
        Private Sub OnfvGetRptHSNVALIDATEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptHSNVALIDATECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through so a subscriber can tell a failed
                ' validation call from an empty result.
                RaiseEvent fvGetRptHSNVALIDATECompleted(Me, New fvGetRptHSNVALIDATECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptGstR1B2CS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptGstR1B2CS(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal Sc As String) As System.Data.DataSet
            ' Adds a fifth String argument, Sc, after BRCOD. The client sends it unchanged.
            Dim results() As Object = Me.Invoke("fvGetRptGstR1B2CS", New Object() {sConnStr, FromDt, ToDt, BRCOD, Sc})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1B2CSAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal Sc As String)
            ' Keeps the five-argument order and sets userState to Nothing.
            Me.fvGetRptGstR1B2CSAsync(sConnStr, FromDt, ToDt, BRCOD, Sc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRptGstR1B2CSAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal Sc As String, ByVal userState As Object)
            ' Once created, the B2CS completion delegate is reused by every later B2CS request on
            ' this instance.
            If (Me.fvGetRptGstR1B2CSOperationCompleted Is Nothing) Then
                Me.fvGetRptGstR1B2CSOperationCompleted = AddressOf Me.OnfvGetRptGstR1B2CSOperationCompleted
            End If
            ' The array order here must stay identical to the blocking call, or the server would
            ' receive values under the wrong parameter names.
            Me.InvokeAsync("fvGetRptGstR1B2CS", New Object() {sConnStr, FromDt, ToDt, BRCOD, Sc}, Me.fvGetRptGstR1B2CSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of an asynchronous B2CS request.
        ''' </summary>
        Private Sub OnfvGetRptGstR1B2CSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptGstR1B2CSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If Error is set, the Results from the base class carry no usable dataset, and
                ' the subscriber must check Error first.
                RaiseEvent fvGetRptGstR1B2CSCompleted(Me, New fvGetRptGstR1B2CSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_LOYALTYTYPE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_LOYALTYTYPE(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String) As System.Data.DataSet
            ' sCode is a Double here, so it is sent as a numeric element rather than text. USR and
            ' PWD travel as ordinary elements of the request body alongside the other arguments.
            Dim results() As Object = Me.Invoke("fvGET_LOYALTYTYPE", New Object() {sConnStr, sCode, USR, PWD})
            ' The returned dataset may be Nothing when the reply contains no dataset.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALTYTYPEAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String)
            ' Keeps sCode as a Double through the forwarding call and adds Nothing as userState.
            Me.fvGET_LOYALTYTYPEAsync(sConnStr, sCode, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALTYTYPEAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' The delegate is created on demand the first time this operation runs asynchronously.
            If (Me.fvGET_LOYALTYTYPEOperationCompleted Is Nothing) Then
                Me.fvGET_LOYALTYTYPEOperationCompleted = AddressOf Me.OnfvGET_LOYALTYTYPEOperationCompleted
            End If
            ' Dispatches with the same four values as the blocking form; the response comes back
            ' through the handler bound above.
            Me.InvokeAsync("fvGET_LOYALTYTYPE", New Object() {sConnStr, sCode, USR, PWD}, Me.fvGET_LOYALTYTYPEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the loyalty-type Completed event once the asynchronous request ends.
        ''' </summary>
        Private Sub OnfvGET_LOYALTYTYPEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGET_LOYALTYTYPECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGET_LOYALTYTYPECompleted(Me, New fvGET_LOYALTYTYPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_LOYALLINK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_LOYALLINK(ByVal sConnStr As String, ByVal sCode As Double, ByVal Tier As Integer, ByVal Ctyp As Integer, ByVal USR As String, ByVal PWD As String) As System.Data.DataSet
            ' Tier and Ctyp are Integers sent between sCode and the credentials. All six values
            ' must keep this order to match the declared parameters.
            Dim results() As Object = Me.Invoke("fvGET_LOYALLINK", New Object() {sConnStr, sCode, Tier, Ctyp, USR, PWD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALLINKAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal Tier As Integer, ByVal Ctyp As Integer, ByVal USR As String, ByVal PWD As String)
            ' Carries all six values through unchanged and adds a Nothing user state.
            Me.fvGET_LOYALLINKAsync(sConnStr, sCode, Tier, Ctyp, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALLINKAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal Tier As Integer, ByVal Ctyp As Integer, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' The completion delegate for this operation is assigned once and then reused.
            If (Me.fvGET_LOYALLINKOperationCompleted Is Nothing) Then
                Me.fvGET_LOYALLINKOperationCompleted = AddressOf Me.OnfvGET_LOYALLINKOperationCompleted
            End If
            ' Returns before the server replies. A failure shows up later in the event's Error
            ' field, not as an exception here.
            Me.InvokeAsync("fvGET_LOYALLINK", New Object() {sConnStr, sCode, Tier, Ctyp, USR, PWD}, Me.fvGET_LOYALLINKOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the loyalty-link lookup.
        ''' </summary>
        Private Sub OnfvGET_LOYALLINKOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGET_LOYALLINKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The user state given to the Async call comes back here, so the caller can match
                ' this completion to its request.
                RaiseEvent fvGET_LOYALLINKCompleted(Me, New fvGET_LOYALLINKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_LOYALLINKCAT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_LOYALLINKCAT(ByVal sConnStr As String, ByVal sCode As Double, ByVal Tier As Integer, ByVal Ctyp As Integer, ByVal USR As String, ByVal PWD As String) As System.Data.DataSet
            ' Takes exactly the same parameters as fvGET_LOYALLINK and differs only in the
            ' operation it names, so the server decides how the two results differ.
            Dim results() As Object = Me.Invoke("fvGET_LOYALLINKCAT", New Object() {sConnStr, sCode, Tier, Ctyp, USR, PWD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALLINKCATAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal Tier As Integer, ByVal Ctyp As Integer, ByVal USR As String, ByVal PWD As String)
            ' Forwards the six arguments and adds Nothing as the user state.
            Me.fvGET_LOYALLINKCATAsync(sConnStr, sCode, Tier, Ctyp, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALLINKCATAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal Tier As Integer, ByVal Ctyp As Integer, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' The delegate is created once per client object, separate from the one used by
            ' fvGET_LOYALLINK.
            If (Me.fvGET_LOYALLINKCATOperationCompleted Is Nothing) Then
                Me.fvGET_LOYALLINKCATOperationCompleted = AddressOf Me.OnfvGET_LOYALLINKCATOperationCompleted
            End If
            ' Uses the LINKCAT operation name and delegate. A copy-and-edit that left LINK here
            ' would send the request to the wrong operation.
            Me.InvokeAsync("fvGET_LOYALLINKCAT", New Object() {sConnStr, sCode, Tier, Ctyp, USR, PWD}, Me.fvGET_LOYALLINKCATOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the LINKCAT Completed event only while a handler is attached.
        ''' </summary>
        Private Sub OnfvGET_LOYALLINKCATOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGET_LOYALLINKCATCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGET_LOYALLINKCATCompleted(Me, New fvGET_LOYALLINKCATCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_LOYALTYMAS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_LOYALTYMAS(ByVal sConnStr As String, ByVal sCode As String, ByVal OPT As Integer, ByVal USR As String, ByVal PWD As String) As System.Data.DataSet
            ' Unlike the loyalty-type lookup, sCode is a String here, so it is sent as text. OPT
            ' is an Integer whose meaning is left to the server.
            Dim results() As Object = Me.Invoke("fvGET_LOYALTYMAS", New Object() {sConnStr, sCode, OPT, USR, PWD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALTYMASAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal OPT As Integer, ByVal USR As String, ByVal PWD As String)
            ' Forwards the five arguments and adds a Nothing user state.
            Me.fvGET_LOYALTYMASAsync(sConnStr, sCode, OPT, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_LOYALTYMASAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal OPT As Integer, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' The delegate is assigned on first use, and later calls reuse it.
            If (Me.fvGET_LOYALTYMASOperationCompleted Is Nothing) Then
                Me.fvGET_LOYALTYMASOperationCompleted = AddressOf Me.OnfvGET_LOYALTYMASOperationCompleted
            End If
            ' The arguments go in the same order as the blocking form, with OPT third.
            Me.InvokeAsync("fvGET_LOYALTYMAS", New Object() {sConnStr, sCode, OPT, USR, PWD}, Me.fvGET_LOYALTYMASOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the loyalty-master completion and forwards it to subscribers.
        ''' </summary>
        Private Sub OnfvGET_LOYALTYMASOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGET_LOYALTYMASCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGET_LOYALTYMASCompleted(Me, New fvGET_LOYALTYMASCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddLOYALTYTYPE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddLOYALTYTYPE(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Id As Integer, ByVal USR As String, ByVal PWD As String) As String
            ' Sends six arguments and expects a String back instead of a dataset. The client
            ' passes Xdet and Id through as given and does not inspect them.
            Dim results() As Object = Me.Invoke("fbAddLOYALTYTYPE", New Object() {Ts, sCons, Xdet, Id, USR, PWD})
            ' A reply without a value casts to Nothing, not to an empty string, so callers should
            ' test for both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddLOYALTYTYPEAsync(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Id As Integer, ByVal USR As String, ByVal PWD As String)
            ' Forwards the six arguments and adds a Nothing user state.
            Me.fbAddLOYALTYTYPEAsync(Ts, sCons, Xdet, Id, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddLOYALTYTYPEAsync(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Id As Integer, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' Creates this operation's completion delegate once and reuses it afterwards.
            If (Me.fbAddLOYALTYTYPEOperationCompleted Is Nothing) Then
                Me.fbAddLOYALTYTYPEOperationCompleted = AddressOf Me.OnfbAddLOYALTYTYPEOperationCompleted
            End If
            ' Queues the add request and returns. The server's String reply arrives in the
            ' Completed event's arguments.
            Me.InvokeAsync("fbAddLOYALTYTYPE", New Object() {Ts, sCons, Xdet, Id, USR, PWD}, Me.fbAddLOYALTYTYPEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of an asynchronous loyalty-type add.
        ''' </summary>
        Private Sub OnfbAddLOYALTYTYPEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddLOYALTYTYPECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the server's String reply along with any Error or cancellation
                ' flag.
                RaiseEvent fbAddLOYALTYTYPECompleted(Me, New fbAddLOYALTYTYPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddLOYALTYMAS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddLOYALTYMAS(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Editdata As Integer, ByVal Code As String, ByVal USR As String, ByVal PWD As String) As String
            ' Sends seven arguments, with Editdata as an Integer and Code as a String. The client
            ' does not interpret either value; it only passes them on.
            Dim results() As Object = Me.Invoke("fbAddLOYALTYMAS", New Object() {Ts, sCons, Xdet, Editdata, Code, USR, PWD})
            ' As with the other add call, a missing String comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddLOYALTYMASAsync(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Editdata As Integer, ByVal Code As String, ByVal USR As String, ByVal PWD As String)
            ' Keeps the seven-value order and adds Nothing as the user state.
            Me.fbAddLOYALTYMASAsync(Ts, sCons, Xdet, Editdata, Code, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddLOYALTYMASAsync(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Editdata As Integer, ByVal Code As String, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' The delegate is set on the first asynchronous call and reused after that.
            If (Me.fbAddLOYALTYMASOperationCompleted Is Nothing) Then
                Me.fbAddLOYALTYMASOperationCompleted = AddressOf Me.OnfbAddLOYALTYMASOperationCompleted
            End If
            ' The argument array mirrors the blocking version so both forms send identical
            ' requests.
            Me.InvokeAsync("fbAddLOYALTYMAS", New Object() {Ts, sCons, Xdet, Editdata, Code, USR, PWD}, Me.fbAddLOYALTYMASOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the loyalty-master add.
        ''' </summary>
        Private Sub OnfbAddLOYALTYMASOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddLOYALTYMASCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event carrying the server's String reply and the completion
                ' flags.
                RaiseEvent fbAddLOYALTYMASCompleted(Me, New fbAddLOYALTYMASCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_LOYALTYLINK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_LOYALTYLINK(ByVal XSGP As String, ByVal XSCAT As String, ByVal LTID As Double, ByVal TIER As Integer, ByVal CTYP As Integer, ByVal sc As String) As Boolean
            ' The only operation here that returns a Boolean, and it sends no USR or PWD
            ' arguments. LTID is a Double, and TIER and CTYP are Integers.
            Dim results() As Object = Me.Invoke("fbADD_LOYALTYLINK", New Object() {XSGP, XSCAT, LTID, TIER, CTYP, sc})
            ' Under Visual Basic conversion rules, a Nothing result cast to Boolean gives False.
            ' An absent reply therefore looks the same as the server answering False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbADD_LOYALTYLINKAsync(ByVal XSGP As String, ByVal XSCAT As String, ByVal LTID As Double, ByVal TIER As Integer, ByVal CTYP As Integer, ByVal sc As String)
            ' Forwards the six link arguments and adds a Nothing user state.
            Me.fbADD_LOYALTYLINKAsync(XSGP, XSCAT, LTID, TIER, CTYP, sc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbADD_LOYALTYLINKAsync(ByVal XSGP As String, ByVal XSCAT As String, ByVal LTID As Double, ByVal TIER As Integer, ByVal CTYP As Integer, ByVal sc As String, ByVal userState As Object)
            ' The completion delegate is created lazily, as for every other operation on this
            ' client.
            If (Me.fbADD_LOYALTYLINKOperationCompleted Is Nothing) Then
                Me.fbADD_LOYALTYLINKOperationCompleted = AddressOf Me.OnfbADD_LOYALTYLINKOperationCompleted
            End If
            ' Dispatches the link request and returns at once. The Boolean outcome arrives later
            ' through the completion delegate.
            Me.InvokeAsync("fbADD_LOYALTYLINK", New Object() {XSGP, XSCAT, LTID, TIER, CTYP, sc}, Me.fbADD_LOYALTYLINKOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
