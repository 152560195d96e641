' Wraps a series of remote SOAP operations as methods on a partial client-proxy class, sending
' each call's arguments to the endpoint by operation name and casting the reply back to a DataSet,
' Boolean or String. Each operation follows the same path. A blocking function calls Invoke and
' unpacks the returned object array. A short Async overload forwards to a longer one with a null
' userState, and that overload starts InvokeAsync with a cached callback. The callback wraps the
' raw InvokeCompletedEventArgs in a typed event-args object and raises the matching Completed
' event, so a handler must be attached before an async call starts or its result is lost.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub fvGetTjobinwardAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The completion delegate is created on the first async call and stored in this field,
            ' so later calls reuse one delegate instead of allocating a new one each time.
            If (Me.fvGetTjobinwardOperationCompleted Is Nothing) Then
                ' AddressOf binds to this proxy instance, so the callback raises the event on the
                ' same object whose handlers the caller attached.
                Me.fvGetTjobinwardOperationCompleted = AddressOf Me.OnfvGetTjobinwardOperationCompleted
            End If
            ' The argument array must follow the service method's parameter order. InvokeAsync
            ' returns at once, and the reply, error or cancellation arrives later through the
            ' callback with userState handed back unchanged. RsDet only travels outward here,
            ' because this overload takes it ByVal and cannot write a returned DataSet back to the
            ' caller's variable.
            Me.InvokeAsync("fvGetTjobinward", New Object() {sCons, DVn, Brcod, RsDet, wusr, wpwd}, Me.fvGetTjobinwardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base-class completion notice for fvGetTjobinward; arg is the
        ''' InvokeCompletedEventArgs that InvokeAsync built for this call.
        ''' </summary>
        Private Sub OnfvGetTjobinwardOperationCompleted(ByVal arg As Object)
            ' Tests the compiler-generated backing field of the Completed event; with no
            ' subscriber it is Nothing, and the reply, including any error, is dropped without a
            ' trace.
            If (Not (Me.fvGetTjobinwardCompletedEvent) Is Nothing) Then
                ' The explicit cast is needed because the base-class callback signature delivers
                ' arg as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along rather than thrown, so a handler must check
                ' them before reading Results, which holds the return value first and then the
                ' ByRef DataSet.
                RaiseEvent fvGetTjobinwardCompleted(Me, New fvGetTjobinwardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTjoboutward", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTjoboutward(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Blocks until the reply arrives; a SOAP fault from the server surfaces as an
            ' exception thrown from Invoke, not as a return value.
            Dim results() As Object = Me.Invoke("fvGetTjoboutward", New Object() {sCons, DVn, Brcod, RsDet, wusr, wpwd})
            ' Invoke returns the method's return value at index 0, followed by each ByRef
            ' parameter in declaration order, so index 1 is the RsDet sent back by the server. The
            ' caller's variable is replaced by it, not merged with it.
            RsDet = CType(results(1),System.Data.DataSet)
            ' CType leaves a Nothing element as Nothing, so callers can receive a null DataSet if
            ' the reply carries none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTjoboutwardAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload with no correlation token. If several calls are in flight at
            ' once, handlers cannot tell their completions apart.
            Me.fvGetTjoboutwardAsync(sCons, DVn, Brcod, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTjoboutwardAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Each operation has its own delegate field, which keeps each callback tied to the
            ' event of its own operation.
            If (Me.fvGetTjoboutwardOperationCompleted Is Nothing) Then
                Me.fvGetTjoboutwardOperationCompleted = AddressOf Me.OnfvGetTjoboutwardOperationCompleted
            End If
            ' Starts the outward request without waiting; the caller's RsDet is not updated on
            ' this path.
            Me.InvokeAsync("fvGetTjoboutward", New Object() {sCons, DVn, Brcod, RsDet, wusr, wpwd}, Me.fvGetTjoboutwardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion into the typed fvGetTjoboutwardCompleted event.
        ''' </summary>
        Private Sub OnfvGetTjoboutwardOperationCompleted(ByVal arg As Object)
            ' With no subscriber, neither the reply nor its error can be observed.
            If (Not (Me.fvGetTjoboutwardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the whole Results array, so the handler can reach both
                ' the returned DataSet and the RsDet echoed back.
                RaiseEvent fvGetTjoboutwardCompleted(Me, New fvGetTjoboutwardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTjobPRODUCTION", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTjobPRODUCTION(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Sends the same six arguments as the inward and outward calls, in the same order,
            ' under a different operation name.
            Dim results() As Object = Me.Invoke("fvGetTjobPRODUCTION", New Object() {sCons, DVn, Brcod, RsDet, wusr, wpwd})
            ' Index 1 again maps to the ByRef RsDet. Adding a ByRef parameter or moving this one
            ' would shift the index.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Index 0 is always the function's own return value, whatever ByRef parameters follow
            ' it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTjobPRODUCTIONAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            ' Passing Nothing as userState leaves nothing to identify this call when its
            ' completion is raised.
            Me.fvGetTjobPRODUCTIONAsync(sCons, DVn, Brcod, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTjobPRODUCTIONAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is initialised once per proxy instance; concurrent first calls on
            ' separate threads may each assign it, which is harmless since both point to the same
            ' method.
            If (Me.fvGetTjobPRODUCTIONOperationCompleted Is Nothing) Then
                Me.fvGetTjobPRODUCTIONOperationCompleted = AddressOf Me.OnfvGetTjobPRODUCTIONOperationCompleted
            End If
            ' The argument array mirrors the synchronous version, except that RsDet is a plain
            ' input here.
            Me.InvokeAsync("fvGetTjobPRODUCTION", New Object() {sCons, DVn, Brcod, RsDet, wusr, wpwd}, Me.fvGetTjobPRODUCTIONOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for the production request; it runs after InvokeAsync finishes, whether the
        ''' call succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnfvGetTjobPRODUCTIONOperationCompleted(ByVal arg As Object)
            ' Without a handler, the completion is ignored.
            If (Not (Me.fvGetTjobPRODUCTIONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState returns the token given to the seven-argument overload, or Nothing
                ' when the six-argument form was used.
                RaiseEvent fvGetTjobPRODUCTIONCompleted(Me, New fvGetTjobPRODUCTIONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLOCISSUED", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLOCISSUED(ByVal sCons As String, ByVal DVn As Double, ByVal BRCOD As String, ByRef RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The third argument takes the same position as Brcod in the job calls, and the array
            ' order must keep it there.
            Dim results() As Object = Me.Invoke("fvGetLOCISSUED", New Object() {sCons, DVn, BRCOD, RsDet, wusr, wpwd})
            ' Index 1 holds the server's replacement for RsDet, as in the other four-part DataSet
            ' calls.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Returns the primary DataSet; a Nothing element gives a null result rather than an
            ' exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLOCISSUEDAsync(ByVal sCons As String, ByVal DVn As Double, ByVal BRCOD As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards to the full overload with no userState.
            Me.fvGetLOCISSUEDAsync(sCons, DVn, BRCOD, RsDet, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLOCISSUEDAsync(ByVal sCons As String, ByVal DVn As Double, ByVal BRCOD As String, ByVal RsDet As System.Data.DataSet, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is cached so that every fvGetLOCISSUED async call reuses the same
            ' callback.
            If (Me.fvGetLOCISSUEDOperationCompleted Is Nothing) Then
                Me.fvGetLOCISSUEDOperationCompleted = AddressOf Me.OnfvGetLOCISSUEDOperationCompleted
            End If
            ' RsDet is sent by value; any DataSet the server returns for it reaches the caller
            ' only through the event args.
            Me.InvokeAsync("fvGetLOCISSUED", New Object() {sCons, DVn, BRCOD, RsDet, wusr, wpwd}, Me.fvGetLOCISSUEDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion for fvGetLOCISSUED into its typed event.
        ''' </summary>
        Private Sub OnfvGetLOCISSUEDOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.fvGetLOCISSUEDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass straight through from the base-class args.
                RaiseEvent fvGetLOCISSUEDCompleted(Me, New fvGetLOCISSUEDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetVANCOL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetVANCOL(ByVal sCons As String, ByVal DVn As Double, ByVal BRCOD As String, ByVal Locid As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' This call has no ByRef parameter, so the reply array holds only the return value.
            ' Locid is sent as a Double, like DVn.
            Dim results() As Object = Me.Invoke("fvGetVANCOL", New Object() {sCons, DVn, BRCOD, Locid, wusr, wpwd})
            ' Index 0 is the only element to read here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetVANCOLAsync(ByVal sCons As String, ByVal DVn As Double, ByVal BRCOD As String, ByVal Locid As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Shorter overload; it supplies Nothing for userState.
            Me.fvGetVANCOLAsync(sCons, DVn, BRCOD, Locid, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetVANCOLAsync(ByVal sCons As String, ByVal DVn As Double, ByVal BRCOD As String, ByVal Locid As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The cached delegate is shared by all fvGetVANCOL async calls on this proxy.
            If (Me.fvGetVANCOLOperationCompleted Is Nothing) Then
                Me.fvGetVANCOLOperationCompleted = AddressOf Me.OnfvGetVANCOLOperationCompleted
            End If
            ' Locid goes in fourth position, where the DataSet calls send RsDet, so the array must
            ' not be copied between operations without adjusting it.
            Me.InvokeAsync("fvGetVANCOL", New Object() {sCons, DVn, BRCOD, Locid, wusr, wpwd}, Me.fvGetVANCOLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fvGetVANCOL that raises the typed event.
        ''' </summary>
        Private Sub OnfvGetVANCOLOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event is raised.
            If (Not (Me.fvGetVANCOLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no ByRef output, Results carries just the returned DataSet.
                RaiseEvent fvGetVANCOLCompleted(Me, New fvGetVANCOLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_COMSUP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_COMSUP(ByVal sCons As String, ByVal Code As String, ByVal xmlstring As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' xmlstring is sent as a plain String, so the serializer escapes any markup in it as
            ' text inside the SOAP body rather than embedding it as XML elements.
            Dim results() As Object = Me.Invoke("fbADD_COMSUP", New Object() {sCons, Code, xmlstring, wusr, wpwd})
            ' CType turns a Nothing element into False, so a reply without a value reads the same
            ' as a negative result.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbADD_COMSUPAsync(ByVal sCons As String, ByVal Code As String, ByVal xmlstring As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with no correlation token.
            Me.fbADD_COMSUPAsync(sCons, Code, xmlstring, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbADD_COMSUPAsync(ByVal sCons As String, ByVal Code As String, ByVal xmlstring As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Delegate creation is deferred until the first fbADD_COMSUP async call.
            If (Me.fbADD_COMSUPOperationCompleted Is Nothing) Then
                Me.fbADD_COMSUPOperationCompleted = AddressOf Me.OnfbADD_COMSUPOperationCompleted
            End If
            ' Starts the call and returns at once; the Boolean result arrives only through
            ' fbADD_COMSUPCompleted.
            Me.InvokeAsync("fbADD_COMSUP", New Object() {sCons, Code, xmlstring, wusr, wpwd}, Me.fbADD_COMSUPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fbADD_COMSUP.
        ''' </summary>
        Private Sub OnfbADD_COMSUPOperationCompleted(ByVal arg As Object)
            ' The result is discarded when no handler is attached.
            If (Not (Me.fbADD_COMSUPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean sits at index 0 of Results inside the typed args.
                RaiseEvent fbADD_COMSUPCompleted(Me, New fbADD_COMSUPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_LEDLOCK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_LEDLOCK(ByVal sCons As String, ByVal Code As String, ByVal xmlstring As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Same argument shape as fbADD_COMSUP (sCons, Code, xmlstring, wusr, wpwd), but sent
            ' under the fbADD_LEDLOCK operation name.
            Dim results() As Object = Me.Invoke("fbADD_LEDLOCK", New Object() {sCons, Code, xmlstring, wusr, wpwd})
            ' A missing value converts to False, as with the other Boolean calls.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbADD_LEDLOCKAsync(ByVal sCons As String, ByVal Code As String, ByVal xmlstring As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with userState Nothing.
            Me.fbADD_LEDLOCKAsync(sCons, Code, xmlstring, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbADD_LEDLOCKAsync(ByVal sCons As String, ByVal Code As String, ByVal xmlstring As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Each Boolean operation keeps its own delegate field, so a handler for one never
            ' receives another's completion.
            If (Me.fbADD_LEDLOCKOperationCompleted Is Nothing) Then
                Me.fbADD_LEDLOCKOperationCompleted = AddressOf Me.OnfbADD_LEDLOCKOperationCompleted
            End If
            ' The argument order must match the server's parameter order for fbADD_LEDLOCK.
            Me.InvokeAsync("fbADD_LEDLOCK", New Object() {sCons, Code, xmlstring, wusr, wpwd}, Me.fbADD_LEDLOCKOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fbADD_LEDLOCK.
        ''' </summary>
        Private Sub OnfbADD_LEDLOCKOperationCompleted(ByVal arg As Object)
            ' No handler means no notification, and any server error goes unseen.
            If (Not (Me.fbADD_LEDLOCKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancellation and errors are reported through the args rather than raised as
                ' exceptions on this thread.
                RaiseEvent fbADD_LEDLOCKCompleted(Me, New fbADD_LEDLOCKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_COMSUP2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_COMSUP2(ByVal sCons As String, ByVal code As String, ByVal xstring As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Same positions as fbADD_COMSUP, with the second and third parameters named code and
            ' xstring.
            Dim results() As Object = Me.Invoke("fbADD_COMSUP2", New Object() {sCons, code, xstring, wusr, wpwd})
            ' Returns False when the reply element is Nothing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbADD_COMSUP2Async(ByVal sCons As String, ByVal code As String, ByVal xstring As String, ByVal wusr As String, ByVal wpwd As String)
            ' Shorter overload without userState.
            Me.fbADD_COMSUP2Async(sCons, code, xstring, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbADD_COMSUP2Async(ByVal sCons As String, ByVal code As String, ByVal xstring As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily creates and caches the callback for fbADD_COMSUP2.
            If (Me.fbADD_COMSUP2OperationCompleted Is Nothing) Then
                Me.fbADD_COMSUP2OperationCompleted = AddressOf Me.OnfbADD_COMSUP2OperationCompleted
            End If
            ' Fires the request and returns; the outcome arrives via fbADD_COMSUP2Completed.
            Me.InvokeAsync("fbADD_COMSUP2", New Object() {sCons, code, xstring, wusr, wpwd}, Me.fbADD_COMSUP2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fbADD_COMSUP2.
        ''' </summary>
        Private Sub OnfbADD_COMSUP2OperationCompleted(ByVal arg As Object)
            ' No subscriber means no event.
            If (Not (Me.fbADD_COMSUP2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the raw Results array along with Error, Cancelled and
                ' UserState.
                RaiseEvent fbADD_COMSUP2Completed(Me, New fbADD_COMSUP2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fSGetNewCOMcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fSGetNewCOMcode(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Only three arguments are sent, with nothing that identifies a record.
            Dim results() As Object = Me.Invoke("fSGetNewCOMcode", New Object() {sCons, wusr, wpwd})
            ' CType leaves a Nothing element as Nothing, so callers should allow for a null
            ' String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fSGetNewCOMcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with no correlation token.
            Me.fSGetNewCOMcodeAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fSGetNewCOMcodeAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the fSGetNewCOMcode callback on first use.
            If (Me.fSGetNewCOMcodeOperationCompleted Is Nothing) Then
                Me.fSGetNewCOMcodeOperationCompleted = AddressOf Me.OnfSGetNewCOMcodeOperationCompleted
            End If
            ' Returns immediately; the String result is available only through the completion
            ' event.
            Me.InvokeAsync("fSGetNewCOMcode", New Object() {sCons, wusr, wpwd}, Me.fSGetNewCOMcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fSGetNewCOMcode.
        ''' </summary>
        Private Sub OnfSGetNewCOMcodeOperationCompleted(ByVal arg As Object)
            ' Results are dropped when no handler is attached.
            If (Not (Me.fSGetNewCOMcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String is at index 0 of the Results passed to the typed args.
                RaiseEvent fSGetNewCOMcodeCompleted(Me, New fSGetNewCOMcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetComMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetComMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' sCode is sent second, after sCons, and the reply is a single DataSet with no ByRef
            ' output.
            Dim results() As Object = Me.Invoke("fvGetComMas", New Object() {sCons, sCode, wusr, wpwd})
            ' Index 0 is the only element; a Nothing element yields a null DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetComMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with userState Nothing.
            Me.fvGetComMasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetComMasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Cached delegate for fvGetComMas completions.
            If (Me.fvGetComMasOperationCompleted Is Nothing) Then
                Me.fvGetComMasOperationCompleted = AddressOf Me.OnfvGetComMasOperationCompleted
            End If
            ' Starts the request without blocking.
            Me.InvokeAsync("fvGetComMas", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetComMasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fvGetComMas.
        ''' </summary>
        Private Sub OnfvGetComMasOperationCompleted(ByVal arg As Object)
            ' The event is raised only when subscribed.
            If (Not (Me.fvGetComMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error must be checked before the DataSet in Results is read.
                RaiseEvent fvGetComMasCompleted(Me, New fvGetComMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGenmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGenmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Same argument shape as fvGetComMas, sent under the fvGetGenmas operation name.
            Dim results() As Object = Me.Invoke("fvGetGenmas", New Object() {sCons, sCode, wusr, wpwd})
            ' Returns the DataSet at index 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetGenmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            ' Shorter overload without userState.
            Me.fvGetGenmasAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetGenmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the callback once per proxy instance.
            If (Me.fvGetGenmasOperationCompleted Is Nothing) Then
                Me.fvGetGenmasOperationCompleted = AddressOf Me.OnfvGetGenmasOperationCompleted
            End If
            ' Returns at once; the DataSet arrives through fvGetGenmasCompleted.
            Me.InvokeAsync("fvGetGenmas", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetGenmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fvGetGenmas.
        ''' </summary>
        Private Sub OnfvGetGenmasOperationCompleted(ByVal arg As Object)
            ' No handler means no event.
            If (Not (Me.fvGetGenmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState straight through.
                RaiseEvent fvGetGenmasCompleted(Me, New fvGetGenmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddGenmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddGenmas(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' Unlike most operations here, Ts comes before sCons in both the signature and the
            ' argument array, and the two must stay in the same order, since Invoke pairs array
            ' elements with parameters by position.
            Dim results() As Object = Me.Invoke("fbAddGenmas", New Object() {Ts, sCons, wusr, wpwd})
            ' CType turns a Nothing reply into False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddGenmasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with userState Nothing, keeping Ts first.
            Me.fbAddGenmasAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddGenmasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Delegate for fbAddGenmas is created on first use and then reused.
            If (Me.fbAddGenmasOperationCompleted Is Nothing) Then
                Me.fbAddGenmasOperationCompleted = AddressOf Me.OnfbAddGenmasOperationCompleted
            End If
            ' The array keeps Ts ahead of sCons, matching the synchronous call.
            Me.InvokeAsync("fbAddGenmas", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddGenmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fbAddGenmas.
        ''' </summary>
        Private Sub OnfbAddGenmasOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.fbAddGenmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean is at index 0 of the Results handed to the typed args.
                RaiseEvent fbAddGenmasCompleted(Me, New fbAddGenmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddGenmasGrct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddGenmasGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' Takes the same arguments in the same order as fbAddGenmas but declares a String
            ' result, so callers receive text rather than a flag.
            Dim results() As Object = Me.Invoke("fbAddGenmasGrct", New Object() {Ts, sCons, wusr, wpwd})
            ' A Nothing element stays Nothing after CType to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddGenmasGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Shorter overload; Ts stays first.
            Me.fbAddGenmasGrctAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddGenmasGrctAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Cached callback for fbAddGenmasGrct completions.
            If (Me.fbAddGenmasGrctOperationCompleted Is Nothing) Then
                Me.fbAddGenmasGrctOperationCompleted = AddressOf Me.OnfbAddGenmasGrctOperationCompleted
            End If
            ' Returns immediately; the String arrives through fbAddGenmasGrctCompleted.
            Me.InvokeAsync("fbAddGenmasGrct", New Object() {Ts, sCons, wusr, wpwd}, Me.fbAddGenmasGrctOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for fbAddGenmasGrct.
        ''' </summary>
        Private Sub OnfbAddGenmasGrctOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event.
            If (Not (Me.fbAddGenmasGrctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args take the raw Results, with the String at index 0.
                RaiseEvent fbAddGenmasGrctCompleted(Me, New fbAddGenmasGrctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
