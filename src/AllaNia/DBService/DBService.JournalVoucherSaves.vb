' Exposes operations of a remote SOAP web service as methods of the DBService client proxy, a
' partial class derived from SoapHttpClientProtocol. Each operation has a blocking function that
' calls Invoke with the operation name and an argument array, then casts the first element of the
' reply. Most operations also have Async overloads that call InvokeAsync and return at once. When
' an asynchronous call finishes, the base class calls the matching private On...Completed method
' through a delegate cached in a field, and that method wraps the outcome in typed event args and
' raises the matching Completed event. Asynchronous results, server errors and cancellation reach
' callers only through those events, so a handler must be attached by the time the call completes.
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
        Public Overloads Sub GetPENDINGRENTALAsync(ByVal TS As String, ByVal Brcod As String, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call of this
            ' operation and is then reused, so every later call hands InvokeAsync the same
            ' callback instance instead of allocating a new one.
            If (Me.GetPENDINGRENTALOperationCompleted Is Nothing) Then
                ' The delegate is bound to this proxy instance, so completions are always reported
                ' on the same object that started the call.
                Me.GetPENDINGRENTALOperationCompleted = AddressOf Me.OnGetPENDINGRENTALOperationCompleted
            End If
            ' InvokeAsync finds the SOAP metadata by the operation-name string, so this literal
            ' must match a method of the class that carries the SOAP attribute. TS and Brcod are
            ' serialized in array order, and userState comes back unchanged in the completion
            ' arguments.
            Me.InvokeAsync("GetPENDINGRENTAL", New Object() {TS, Brcod}, Me.GetPENDINGRENTALOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes the request started above. arg is the
        ''' InvokeCompletedEventArgs supplied by the base class, which is why the cast below is made
        ''' without a type check.
        ''' </summary>
        Private Sub OnGetPENDINGRENTALOperationCompleted(ByVal arg As Object)
            ' GetPENDINGRENTALCompletedEvent is the hidden backing field that Visual Basic
            ' generates for the GetPENDINGRENTALCompleted event. It is Nothing when no handler is
            ' attached, and in that case the reply or error of the call is dropped without notice.
            If (Not (Me.GetPENDINGRENTALCompletedEvent) Is Nothing) Then
                ' The narrowing cast is needed because the callback signature only offers Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into typed event args, so
                ' handlers read a typed result instead of indexing the raw results array
                ' themselves.
                RaiseEvent GetPENDINGRENTALCompleted(Me, New GetPENDINGRENTALCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddCLVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddCLVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String) As Boolean
            ' Invoke blocks until the service replies. It serializes the three strings as child
            ' elements of the wrapped request element in array order. A SOAP fault from the server
            ' is thrown here as an exception rather than returned as False.
            Dim results() As Object = Me.Invoke("fbAddCLVou", New Object() {Ts, Det, sCons})
            ' results holds the deserialized return values, with the operation's return value at
            ' index 0. So False here means the service itself answered False, not that the
            ' transport failed.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddCLVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String)
            ' Passing Nothing as userState means this call cannot later be singled out with
            ' CancelAsync. Use the four-argument overload when several calls may be pending and
            ' must be told apart in the completion handler.
            Me.fbAddCLVouAsync(Ts, Det, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddCLVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal userState As Object)
            ' This field serves fbAddCLVou alone, so callbacks of different operations never cross
            ' even when several are pending on the same proxy.
            If (Me.fbAddCLVouOperationCompleted Is Nothing) Then
                Me.fbAddCLVouOperationCompleted = AddressOf Me.OnfbAddCLVouOperationCompleted
            End If
            ' Returns immediately, and the Boolean reply arrives later through
            ' fbAddCLVouCompleted. The base class tracks pending operations by userState, so a
            ' non-Nothing userState must not be reused while an earlier call with it is still
            ' outstanding.
            Me.InvokeAsync("fbAddCLVou", New Object() {Ts, Det, sCons}, Me.fbAddCLVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished fbAddCLVou request, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnfbAddCLVouOperationCompleted(ByVal arg As Object)
            ' Without a subscribed handler, the outcome is discarded, including any exception
            ' carried in Error.
            If (Not (Me.fbAddCLVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before reading the result, because the
                ' typed args carry both success and failure.
                RaiseEvent fbAddCLVouCompleted(Me, New fbAddCLVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSAddAPPVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSAddAPPVou(ByVal Vou As Double, ByVal XHEAD As String, ByVal Edit As Integer, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Vou is sent as a Double and Edit as an Integer. The order Vou, XHEAD, Edit, sCons,
            ' wusr, wpwd must stay aligned with the parameter list, because the serializer maps
            ' array entries to request elements by position.
            Dim results() As Object = Me.Invoke("fSAddAPPVou", New Object() {Vou, XHEAD, Edit, sCons, wusr, wpwd})
            ' Unlike the fb operations, the reply is a String, so success or failure has to be
            ' read from its content. A missing value from the service casts to Nothing here
            ' without error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fSAddAPPVouAsync(ByVal Vou As Double, ByVal XHEAD As String, ByVal Edit As Integer, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards to the seven-argument overload with a Nothing userState, so both overloads
            ' share one code path.
            Me.fSAddAPPVouAsync(Vou, XHEAD, Edit, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fSAddAPPVouAsync(ByVal Vou As Double, ByVal XHEAD As String, ByVal Edit As Integer, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The cached callback is created lazily, as for every operation in this class.
            If (Me.fSAddAPPVouOperationCompleted Is Nothing) Then
                Me.fSAddAPPVouOperationCompleted = AddressOf Me.OnfSAddAPPVouOperationCompleted
            End If
            ' The six values go in the same order as the blocking call, so both paths send
            ' identical requests for identical arguments.
            Me.InvokeAsync("fSAddAPPVou", New Object() {Vou, XHEAD, Edit, sCons, wusr, wpwd}, Me.fSAddAPPVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fSAddAPPVou, which turns the raw completion data into the
        ''' fSAddAPPVouCompleted event.
        ''' </summary>
        Private Sub OnfSAddAPPVouOperationCompleted(ByVal arg As Object)
            ' Checks the event's generated backing field, so raising is skipped when nobody
            ' listens.
            If (Not (Me.fSAddAPPVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String reply travels inside Results, and the typed event args expose it to
                ' handlers.
                RaiseEvent fSAddAPPVouCompleted(Me, New fSAddAPPVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSAddAPPProduction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSAddAPPProduction(ByVal Vou As Double, ByVal XDET As String, ByVal Edit As Integer, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' This call has the same six-parameter shape as fSAddAPPVou, but the second argument
            ' is XDET and it goes to the separate fSAddAPPProduction operation. Swapping the two
            ' names would send the request to the wrong server method.
            Dim results() As Object = Me.Invoke("fSAddAPPProduction", New Object() {Vou, XDET, Edit, sCons, wusr, wpwd})
            ' Returns the service's String reply as-is. An exception raised by Invoke propagates
            ' to the caller before this line runs.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fSAddAPPProductionAsync(ByVal Vou As Double, ByVal XDET As String, ByVal Edit As Integer, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload that supplies Nothing for userState.
            Me.fSAddAPPProductionAsync(Vou, XDET, Edit, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fSAddAPPProductionAsync(ByVal Vou As Double, ByVal XDET As String, ByVal Edit As Integer, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The lazy creation means no callback exists until the first asynchronous production
            ' call.
            If (Me.fSAddAPPProductionOperationCompleted Is Nothing) Then
                Me.fSAddAPPProductionOperationCompleted = AddressOf Me.OnfSAddAPPProductionOperationCompleted
            End If
            ' The call is queued and returns at once. Completion is reported through
            ' fSAddAPPProductionCompleted on the synchronization context captured when the call
            ' started.
            Me.InvokeAsync("fSAddAPPProduction", New Object() {Vou, XDET, Edit, sCons, wusr, wpwd}, Me.fSAddAPPProductionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion data into the fSAddAPPProductionCompleted event.
        ''' </summary>
        Private Sub OnfSAddAPPProductionOperationCompleted(ByVal arg As Object)
            ' No handler attached means the result is silently lost.
            If (Not (Me.fSAddAPPProductionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is passed through so a handler can match this completion to the call
                ' that produced it.
                RaiseEvent fSAddAPPProductionCompleted(Me, New fSAddAPPProductionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSAddCONPRICE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSAddCONPRICE(ByVal CODE As String, ByVal ID As Double, ByVal XHEAD As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Here the numeric value is ID, in second position, rather than the first argument
            ' used by the voucher calls. For example, with CODE "A" and ID 5 the array is {"A",
            ' 5.0, XHEAD, sCons, wusr, wpwd}, since ID is a Double.
            Dim results() As Object = Me.Invoke("fSAddCONPRICE", New Object() {CODE, ID, XHEAD, sCons, wusr, wpwd})
            ' Returns the String reply at index 0 of the deserialized results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fSAddCONPRICEAsync(ByVal CODE As String, ByVal ID As Double, ByVal XHEAD As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with a Nothing userState.
            Me.fSAddCONPRICEAsync(CODE, ID, XHEAD, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fSAddCONPRICEAsync(ByVal CODE As String, ByVal ID As Double, ByVal XHEAD As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The cached delegate is specific to fSAddCONPRICE.
            If (Me.fSAddCONPRICEOperationCompleted Is Nothing) Then
                Me.fSAddCONPRICEOperationCompleted = AddressOf Me.OnfSAddCONPRICEOperationCompleted
            End If
            ' The argument array mirrors the blocking call exactly, in the same order.
            Me.InvokeAsync("fSAddCONPRICE", New Object() {CODE, ID, XHEAD, sCons, wusr, wpwd}, Me.fSAddCONPRICEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fSAddCONPRICE.
        ''' </summary>
        Private Sub OnfSAddCONPRICEOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is subscribed.
            If (Not (Me.fSAddCONPRICECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args let handlers read the String reply and any error together.
                RaiseEvent fSAddCONPRICECompleted(Me, New fSAddCONPRICECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPRVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' This is the first of several four-string operations (PR, ODR, OCR, Op vouchers and
            ' JV) that share the signature Ts, Det, sCons, Comp and a Boolean reply. Only the
            ' operation-name string distinguishes them on the wire.
            Dim results() As Object = Me.Invoke("fbAddPRVou", New Object() {Ts, Det, sCons, Comp})
            ' index 0 holds the Boolean the service returned.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddPRVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing as userState.
            Me.fbAddPRVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddPRVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the fbAddPRVou completion delegate.
            If (Me.fbAddPRVouOperationCompleted Is Nothing) Then
                Me.fbAddPRVouOperationCompleted = AddressOf Me.OnfbAddPRVouOperationCompleted
            End If
            ' The four values are serialized positionally, so Comp must stay last to land in the
            ' matching request element.
            Me.InvokeAsync("fbAddPRVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddPRVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddPRVou.
        ''' </summary>
        Private Sub OnfbAddPRVouOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when there is no subscriber.
            If (Not (Me.fbAddPRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fbAddPRVouCompleted handlers.
                RaiseEvent fbAddPRVouCompleted(Me, New fbAddPRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddODRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddODRVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' The wire shape is the same as fbAddPRVou, but the call targets the fbAddODRVou
            ' operation.
            Dim results() As Object = Me.Invoke("fbAddODRVou", New Object() {Ts, Det, sCons, Comp})
            ' A False reply comes from the service, while transport and fault errors surface as
            ' exceptions from Invoke.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddODRVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing as userState.
            Me.fbAddODRVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddODRVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the fbAddODRVou completion delegate.
            If (Me.fbAddODRVouOperationCompleted Is Nothing) Then
                Me.fbAddODRVouOperationCompleted = AddressOf Me.OnfbAddODRVouOperationCompleted
            End If
            ' Returns immediately, and the reply is delivered by fbAddODRVouCompleted.
            Me.InvokeAsync("fbAddODRVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddODRVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddODRVou.
        ''' </summary>
        Private Sub OnfbAddODRVouOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is discarded.
            If (Not (Me.fbAddODRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the Boolean reply, the error state and the caller's userState.
                RaiseEvent fbAddODRVouCompleted(Me, New fbAddODRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddOCRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddOCRVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Same Ts, Det, sCons, Comp shape, sent to the fbAddOCRVou operation.
            Dim results() As Object = Me.Invoke("fbAddOCRVou", New Object() {Ts, Det, sCons, Comp})
            ' Returns the Boolean at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddOCRVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing as userState.
            Me.fbAddOCRVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddOCRVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the fbAddOCRVou completion delegate.
            If (Me.fbAddOCRVouOperationCompleted Is Nothing) Then
                Me.fbAddOCRVouOperationCompleted = AddressOf Me.OnfbAddOCRVouOperationCompleted
            End If
            ' The reply is delivered later through fbAddOCRVouCompleted.
            Me.InvokeAsync("fbAddOCRVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddOCRVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddOCRVou.
        ''' </summary>
        Private Sub OnfbAddOCRVouOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when the event has no handlers.
            If (Not (Me.fbAddOCRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fbAddOCRVouCompleted.
                RaiseEvent fbAddOCRVouCompleted(Me, New fbAddOCRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddOpVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddOpVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Same four-string shape, sent to the fbAddOpVou operation. The name differs from the
            ' others only in letter case, and that case must match the service's operation name
            ' exactly.
            Dim results() As Object = Me.Invoke("fbAddOpVou", New Object() {Ts, Det, sCons, Comp})
            ' Returns the Boolean at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddOpVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing as userState.
            Me.fbAddOpVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddOpVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the fbAddOpVou completion delegate.
            If (Me.fbAddOpVouOperationCompleted Is Nothing) Then
                Me.fbAddOpVouOperationCompleted = AddressOf Me.OnfbAddOpVouOperationCompleted
            End If
            ' Returns immediately, and the reply is delivered by fbAddOpVouCompleted.
            Me.InvokeAsync("fbAddOpVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddOpVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddOpVou.
        ''' </summary>
        Private Sub OnfbAddOpVouOperationCompleted(ByVal arg As Object)
            ' Discards the outcome when unsubscribed.
            If (Not (Me.fbAddOpVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fbAddOpVouCompleted.
                RaiseEvent fbAddOpVouCompleted(Me, New fbAddOpVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddJV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddJV(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Same four-string shape, sent to the fbAddJV operation.
            Dim results() As Object = Me.Invoke("fbAddJV", New Object() {Ts, Det, sCons, Comp})
            ' Returns the Boolean at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddJVAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing as userState.
            Me.fbAddJVAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddJVAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the fbAddJV completion delegate.
            If (Me.fbAddJVOperationCompleted Is Nothing) Then
                Me.fbAddJVOperationCompleted = AddressOf Me.OnfbAddJVOperationCompleted
            End If
            ' The reply is delivered later by fbAddJVCompleted.
            Me.InvokeAsync("fbAddJV", New Object() {Ts, Det, sCons, Comp}, Me.fbAddJVOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddJV.
        ''' </summary>
        Private Sub OnfbAddJVOperationCompleted(ByVal arg As Object)
            ' Discards the outcome when unsubscribed.
            If (Not (Me.fbAddJVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fbAddJVCompleted.
                RaiseEvent fbAddJVCompleted(Me, New fbAddJVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPDCREAL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPDCREAL(ByVal Brcod As String, ByVal Brid As Double, ByVal Dt As String, ByVal Bnkcode As String, ByVal Bnkid As Double, ByVal Opt As Integer, ByVal Det As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' The array has ten entries: Brcod at index 0, Brid at 1, Dt at 2, Bnkcode at 3, Bnkid
            ' at 4, Opt at 5, then Det, sCons, Wusr and Wpwd at 6 to 9. Brid and Bnkid are sent as
            ' Doubles, Opt as an Integer, and Dt as a String, so any date formatting is left to
            ' the caller.
            Dim results() As Object = Me.Invoke("fbAddPDCREAL", New Object() {Brcod, Brid, Dt, Bnkcode, Bnkid, Opt, Det, sCons, Wusr, Wpwd})
            ' Returns the Boolean at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddPDCREALAsync(ByVal Brcod As String, ByVal Brid As Double, ByVal Dt As String, ByVal Bnkcode As String, ByVal Bnkid As Double, ByVal Opt As Integer, ByVal Det As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards all ten values plus a Nothing userState.
            Me.fbAddPDCREALAsync(Brcod, Brid, Dt, Bnkcode, Bnkid, Opt, Det, sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddPDCREALAsync(ByVal Brcod As String, ByVal Brid As Double, ByVal Dt As String, ByVal Bnkcode As String, ByVal Bnkid As Double, ByVal Opt As Integer, ByVal Det As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazy creation of the fbAddPDCREAL completion delegate.
            If (Me.fbAddPDCREALOperationCompleted Is Nothing) Then
                Me.fbAddPDCREALOperationCompleted = AddressOf Me.OnfbAddPDCREALOperationCompleted
            End If
            ' Keeps the same ten-entry order as the blocking call, so both paths build the same
            ' request.
            Me.InvokeAsync("fbAddPDCREAL", New Object() {Brcod, Brid, Dt, Bnkcode, Bnkid, Opt, Det, sCons, Wusr, Wpwd}, Me.fbAddPDCREALOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddPDCREAL.
        ''' </summary>
        Private Sub OnfbAddPDCREALOperationCompleted(ByVal arg As Object)
            ' Discards the outcome when unsubscribed.
            If (Not (Me.fbAddPDCREALCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fbAddPDCREALCompleted.
                RaiseEvent fbAddPDCREALCompleted(Me, New fbAddPDCREALCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMJV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMJV(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' Extends the four-string voucher shape with Wusr and Wpwd, which are appended as the
            ' fifth and sixth request elements.
            Dim results() As Object = Me.Invoke("fbAddMJV", New Object() {Ts, Det, sCons, Comp, Wusr, Wpwd})
            ' Returns the Boolean at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddMJVAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fbAddMJVAsync(Ts, Det, sCons, Comp, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddMJVAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazy creation of the fbAddMJV completion delegate.
            If (Me.fbAddMJVOperationCompleted Is Nothing) Then
                Me.fbAddMJVOperationCompleted = AddressOf Me.OnfbAddMJVOperationCompleted
            End If
            ' The reply is delivered later by fbAddMJVCompleted.
            Me.InvokeAsync("fbAddMJV", New Object() {Ts, Det, sCons, Comp, Wusr, Wpwd}, Me.fbAddMJVOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbAddMJV.
        ''' </summary>
        Private Sub OnfbAddMJVOperationCompleted(ByVal arg As Object)
            ' Discards the outcome when unsubscribed.
            If (Not (Me.fbAddMJVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fbAddMJVCompleted.
                RaiseEvent fbAddMJVCompleted(Me, New fbAddMJVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPDAquery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPDAquery(ByVal sC As String, ByVal Ts As String, ByVal Usr As String, ByVal pwd As String) As Boolean
            ' The parameter order differs from the voucher calls: sC comes first and Ts second.
            ' Passing them the other way round would put each value in the other's request
            ' element.
            Dim results() As Object = Me.Invoke("fbUPDAquery", New Object() {sC, Ts, Usr, pwd})
            ' Returns the Boolean at index 0.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbUPDAqueryAsync(ByVal sC As String, ByVal Ts As String, ByVal Usr As String, ByVal pwd As String)
            ' Forwards with Nothing as userState.
            Me.fbUPDAqueryAsync(sC, Ts, Usr, pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbUPDAqueryAsync(ByVal sC As String, ByVal Ts As String, ByVal Usr As String, ByVal pwd As String, ByVal userState As Object)
            ' Lazy creation of the fbUPDAquery completion delegate.
            If (Me.fbUPDAqueryOperationCompleted Is Nothing) Then
                Me.fbUPDAqueryOperationCompleted = AddressOf Me.OnfbUPDAqueryOperationCompleted
            End If
            ' The reply is delivered later by fbUPDAqueryCompleted.
            Me.InvokeAsync("fbUPDAquery", New Object() {sC, Ts, Usr, pwd}, Me.fbUPDAqueryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for fbUPDAquery.
        ''' </summary>
        Private Sub OnfbUPDAqueryOperationCompleted(ByVal arg As Object)
            ' Discards the outcome when unsubscribed.
            If (Not (Me.fbUPDAqueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fbUPDAqueryCompleted.
                RaiseEvent fbUPDAqueryCompleted(Me, New fbUPDAqueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddAdvpayAdj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddAdvpayAdj(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' Sends eight strings in the order Billno, Det, sCons, BIlldt, Code, Brcod, Wusr,
            ' Wpwd. This call blocks the calling thread until the service answers or Invoke
            ' throws.
            Dim results() As Object = Me.Invoke("fbAddAdvpayAdj", New Object() {Billno, Det, sCons, BIlldt, Code, Brcod, Wusr, Wpwd})
            ' Returns the Boolean at index 0 of the reply.
            Return CType(results(0),Boolean)
        End Function
        
    End Class
    
End Namespace
