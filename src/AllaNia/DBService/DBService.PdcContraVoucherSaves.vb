' Client-side proxy operations that send SOAP requests over HTTP through the
' SoapHttpClientProtocol base class and turn the replies into typed .NET values. The operations
' share one pattern. A blocking function packs its arguments into an array in declaration order,
' calls Invoke, and casts results(0). A pair of Async overloads starts the same request through
' InvokeAsync, and a private handler later raises the operation's Completed event. Each completion
' delegate field and Completed event is instance state shared by all asynchronous calls of that
' operation on one proxy. fvGetPASSBOOK and GetBRSBAL also copy results(1) back into a ByRef
' argument, which their Async overloads take ByVal and so never write back.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for fbAddMRctVouZENNOMEX. The base class passes its
        ''' InvokeCompletedEventArgs typed as Object, which is why the handler casts before
        ''' unpacking it.
        ''' </summary>
        Private Sub OnfbAddMRctVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' fbAddMRctVouZENNOMEXCompletedEvent is the backing delegate VB generates for the
            ' event. Testing it skips building the event-args object when nobody has subscribed.
            If (Not (Me.fbAddMRctVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a failed
                ' call still raises the event and a subscriber must check Error and Cancelled
                ' before trusting Results.
                RaiseEvent fbAddMRctVouZENNOMEXCompleted(Me, New fbAddMRctVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal style puts the arguments as child elements of one request element named
        ''' after the operation, with element names taken from the parameter names. Renaming Ts,
        ''' Det, sCons or Comp therefore changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPDCINVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPDCINVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Invoke finds the operation by this name among the proxy's own methods, so the string
            ' must stay equal to the function name. The array order must match the parameter
            ' order. The call blocks until the reply arrives and throws on a SOAP fault or
            ' transport failure.
            Dim results() As Object = Me.Invoke("fbAddPDCINVouZENNOMEX", New Object() {Ts, Det, sCons, Comp})
            ' results(0) holds the return value. CType turns a Nothing there into False, so an
            ' empty reply reads the same as a False from the service.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completions of several calls started here cannot be told
        ''' apart through UserState.
        ''' </summary>
        Public Overloads Sub fbAddPDCINVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddPDCINVouZENNOMEXAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddPDCINVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' The delegate is created on first use and kept in the field, so later calls reuse it
            ' instead of allocating one per call.
            If (Me.fbAddPDCINVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fbAddPDCINVouZENNOMEXOperationCompleted = AddressOf Me.OnfbAddPDCINVouZENNOMEXOperationCompleted
            End If
            ' InvokeAsync returns at once and the outcome arrives later through the delegate. A
            ' userState still held by an unfinished call on this instance is rejected by the base
            ' class, so concurrent calls need distinct state objects or Nothing.
            Me.InvokeAsync("fbAddPDCINVouZENNOMEX", New Object() {Ts, Det, sCons, Comp}, Me.fbAddPDCINVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPDCINVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' Same rule as the other handlers: with no subscriber the outcome of fbAddPDCINVouZENNOMEX,
            ' including any error, is discarded.
            If (Not (Me.fbAddPDCINVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The base class posts the completion through the AsyncOperation it created at
                ' InvokeAsync time, so a call started on a UI thread raises this event back on
                ' that thread.
                RaiseEvent fbAddPDCINVouZENNOMEXCompleted(Me, New fbAddPDCINVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wire shape as fbAddPDCINVouZENNOMEX: four strings in, one Boolean out, under its
        ''' own action name. A block copied from here must change the action, the Invoke name, the
        ''' delegate field and the handler together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMPAYVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMPAYVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            ' Arguments go out in the order Ts, Det, sCons, Comp. Swapping two positions in the
            ' array sends values under the wrong element names with no compile error, because the
            ' array is untyped.
            Dim results() As Object = Me.Invoke("fbAddMPAYVouZENNOMEX", New Object() {Ts, Det, sCons, Comp})
            ' A SoapException from the service or a WebException from the transport leaves Invoke
            ' before this cast runs, so no False is returned on failure.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddMPAYVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Forwards with Nothing state so both overloads share one completion path.
            Me.fbAddMPAYVouZENNOMEXAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddMPAYVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' If two threads race here, at worst two equal delegates are made, since both target
            ' the same handler on this instance.
            If (Me.fbAddMPAYVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fbAddMPAYVouZENNOMEXOperationCompleted = AddressOf Me.OnfbAddMPAYVouZENNOMEXOperationCompleted
            End If
            ' The delegate is supplied per call, so every pending fbAddMPAYVouZENNOMEX call on
            ' this instance reports through the same handler.
            Me.InvokeAsync("fbAddMPAYVouZENNOMEX", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMPAYVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMPAYVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' The backing field is read only when the call completes, so a subscriber added after
            ' the call started still receives the outcome.
            If (Not (Me.fbAddMPAYVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is set when CancelAsync was called with this call's userState before
                ' the reply arrived. Results should not be relied on in that case.
                RaiseEvent fbAddMPAYVouZENNOMEXCompleted(Me, New fbAddMPAYVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action in this attribute, the Invoke string and the handler name all say
        ''' fbAddPDCOUTVouZENNOMEX. The service dispatches on the action, while the base class
        ''' matches the Invoke string to this method, so all three must change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPDCOUTVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPDCOUTVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddPDCOUTVouZENNOMEX", New Object() {Ts, Det, sCons, Comp})
            ' As with the other Boolean operations, a Nothing in results(0) becomes False, so a
            ' missing value cannot be told apart from a False result.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddPDCOUTVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            ' Nothing as userState means this call cannot be picked out by state when several are
            ' outstanding.
            Me.fbAddPDCOUTVouZENNOMEXAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddPDCOUTVouZENNOMEXAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            ' Created once per proxy instance. A new proxy starts with the field empty and builds
            ' its own delegate.
            If (Me.fbAddPDCOUTVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fbAddPDCOUTVouZENNOMEXOperationCompleted = AddressOf Me.OnfbAddPDCOUTVouZENNOMEXOperationCompleted
            End If
            ' The argument array must list the same four values, in the same order, as the
            ' synchronous fbAddPDCOUTVouZENNOMEX.
            Me.InvokeAsync("fbAddPDCOUTVouZENNOMEX", New Object() {Ts, Det, sCons, Comp}, Me.fbAddPDCOUTVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPDCOUTVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completed result is dropped here and nothing else observes
            ' it.
            If (Not (Me.fbAddPDCOUTVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddPDCOUTVouZENNOMEXCompleted(Me, New fbAddPDCOUTVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four string parameters in the same order as the other Boolean operations. Only the
        ''' action and operation names set it apart on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMPDCINVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMPDCINVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddMPDCINVou", New Object() {Ts, Det, sCons, Comp})
            ' False comes back either when the service returns False or when results(0) is
            ' Nothing.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddMPDCINVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddMPDCINVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddMPDCINVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddMPDCINVouOperationCompleted Is Nothing) Then
                ' Lazily wiring the handler means the field stays Nothing until the first
                ' asynchronous fbAddMPDCINVou call on this instance.
                Me.fbAddMPDCINVouOperationCompleted = AddressOf Me.OnfbAddMPDCINVouOperationCompleted
            End If
            Me.InvokeAsync("fbAddMPDCINVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMPDCINVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMPDCINVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMPDCINVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded rather than thrown, so exceptions from the asynchronous path
                ' reach callers only through the event arguments.
                RaiseEvent fbAddMPDCINVouCompleted(Me, New fbAddMPDCINVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the Ts, Det, sCons, Comp signature. A new parameter would need adding to this
        ''' declaration, both Async overloads and both argument arrays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMJVCREDITVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMJVCREDITVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddMJVCREDITVou", New Object() {Ts, Det, sCons, Comp})
            ' The same False-on-Nothing conversion applies to this result.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddMJVCREDITVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddMJVCREDITVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddMJVCREDITVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddMJVCREDITVouOperationCompleted Is Nothing) Then
                Me.fbAddMJVCREDITVouOperationCompleted = AddressOf Me.OnfbAddMJVCREDITVouOperationCompleted
            End If
            ' The userState given here comes back unchanged in the completed event, letting a
            ' caller match replies to requests.
            Me.InvokeAsync("fbAddMJVCREDITVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddMJVCREDITVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMJVCREDITVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMJVCREDITVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler wraps the base arguments in the operation's own event-args type
                ' before raising fbAddMJVCREDITVouCompleted.
                RaiseEvent fbAddMJVCREDITVouCompleted(Me, New fbAddMJVCREDITVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four strings in, one Boolean out, like the neighbouring operations, with its own action
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddCONTRAVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddCONTRAVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddCONTRAVou", New Object() {Ts, Det, sCons, Comp})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddCONTRAVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddCONTRAVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddCONTRAVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddCONTRAVouOperationCompleted Is Nothing) Then
                Me.fbAddCONTRAVouOperationCompleted = AddressOf Me.OnfbAddCONTRAVouOperationCompleted
            End If
            ' Returns before any network work finishes. Failures surface only in the Error field
            ' of the completed event.
            Me.InvokeAsync("fbAddCONTRAVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddCONTRAVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddCONTRAVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddCONTRAVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState exactly as received.
                RaiseEvent fbAddCONTRAVouCompleted(Me, New fbAddCONTRAVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the Boolean operations, this one sends five strings, Dtf, Dtt, brcod, Xs and Sc,
        ''' and returns a String. Its request element names come from these parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddACPOSTINGPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddACPOSTINGPOS(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByVal Xs As String, ByVal Sc As String) As String
            Dim results() As Object = Me.Invoke("fbAddACPOSTINGPOS", New Object() {Dtf, Dtt, brcod, Xs, Sc})
            ' CType of Nothing to String gives Nothing rather than throwing, so callers must allow
            ' for a Nothing result as well as an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddACPOSTINGPOSAsync(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByVal Xs As String, ByVal Sc As String)
            ' Keeps the five-argument order and adds Nothing as userState.
            Me.fbAddACPOSTINGPOSAsync(Dtf, Dtt, brcod, Xs, Sc, Nothing)
        End Sub
        
        Public Overloads Sub fbAddACPOSTINGPOSAsync(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByVal Xs As String, ByVal Sc As String, ByVal userState As Object)
            If (Me.fbAddACPOSTINGPOSOperationCompleted Is Nothing) Then
                Me.fbAddACPOSTINGPOSOperationCompleted = AddressOf Me.OnfbAddACPOSTINGPOSOperationCompleted
            End If
            ' The argument array lists the five values in declaration order, matching the
            ' synchronous call.
            Me.InvokeAsync("fbAddACPOSTINGPOS", New Object() {Dtf, Dtt, brcod, Xs, Sc}, Me.fbAddACPOSTINGPOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddACPOSTINGPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddACPOSTINGPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result stays inside Results until the subscriber reads it.
                RaiseEvent fbAddACPOSTINGPOSCompleted(Me, New fbAddACPOSTINGPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbAddBRVOUMCR has the same signature as fbAddBRVOUMDR below, and only the action and
        ''' Invoke names differ. A wrong string here would quietly send the request to the other
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddBRVOUMCR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddBRVOUMCR(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddBRVOUMCR", New Object() {Ts, Det, sCons, Comp})
            ' A Nothing in results(0) converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddBRVOUMCRAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddBRVOUMCRAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddBRVOUMCRAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddBRVOUMCROperationCompleted Is Nothing) Then
                Me.fbAddBRVOUMCROperationCompleted = AddressOf Me.OnfbAddBRVOUMCROperationCompleted
            End If
            ' Uses the fbAddBRVOUMCR name and handler. Mixing them with the MDR block would route
            ' completions to the wrong event.
            Me.InvokeAsync("fbAddBRVOUMCR", New Object() {Ts, Det, sCons, Comp}, Me.fbAddBRVOUMCROperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddBRVOUMCROperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddBRVOUMCRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddBRVOUMCRCompleted(Me, New fbAddBRVOUMCRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Counterpart of fbAddBRVOUMCR, with identical parameters and a different action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddBRVOUMDR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddBRVOUMDR(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddBRVOUMDR", New Object() {Ts, Det, sCons, Comp})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddBRVOUMDRAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddBRVOUMDRAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddBRVOUMDRAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddBRVOUMDROperationCompleted Is Nothing) Then
                Me.fbAddBRVOUMDROperationCompleted = AddressOf Me.OnfbAddBRVOUMDROperationCompleted
            End If
            ' The argument array matches the synchronous fbAddBRVOUMDR.
            Me.InvokeAsync("fbAddBRVOUMDR", New Object() {Ts, Det, sCons, Comp}, Me.fbAddBRVOUMDROperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddBRVOUMDROperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddBRVOUMDRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddBRVOUMDRCompleted(Me, New fbAddBRVOUMDRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-string, Boolean-returning shape as the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPUVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPUVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddPUVou", New Object() {Ts, Det, sCons, Comp})
            ' A Nothing result converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddPUVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddPUVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fbAddPUVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddPUVouOperationCompleted Is Nothing) Then
                Me.fbAddPUVouOperationCompleted = AddressOf Me.OnfbAddPUVouOperationCompleted
            End If
            ' The handler delegate is stored on the instance and reused by later fbAddPUVou calls.
            Me.InvokeAsync("fbAddPUVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddPUVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPUVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddPUVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddPUVouCompleted(Me, New fbAddPUVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Brcod is ByRef. Its current value goes out as a request element, and the reply's second
        ''' result element replaces it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPASSBOOK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPASSBOOK(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetPASSBOOK", New Object() {sConnStr, FromDt, ToDt, Brcod, Cf, Wusr, Wpwd})
            ' Brcod is assigned before results(0) is cast, so the caller's variable is already
            ' updated even if the DataSet cast then throws.
            Brcod = CType(results(1),String)
            ' A Nothing DataSet passes through the cast as Nothing, so callers should test for it
            ' before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Brcod is ByVal in the Async overloads, so the value the service returns for it is never
        ''' written back to the caller's variable.
        ''' </summary>
        Public Overloads Sub fvGetPASSBOOKAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetPASSBOOKAsync(sConnStr, FromDt, ToDt, Brcod, Cf, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetPASSBOOKAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetPASSBOOKOperationCompleted Is Nothing) Then
                Me.fvGetPASSBOOKOperationCompleted = AddressOf Me.OnfvGetPASSBOOKOperationCompleted
            End If
            ' Seven arguments are packed in the same order as in the synchronous call. Both arrays
            ' must follow the parameter list if it changes.
            Me.InvokeAsync("fvGetPASSBOOK", New Object() {sConnStr, FromDt, ToDt, Brcod, Cf, Wusr, Wpwd}, Me.fvGetPASSBOOKOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPASSBOOKOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPASSBOOKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPASSBOOKCompleted(Me, New fvGetPASSBOOKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Brid is a ByRef Double and acid a ByVal Double. Both are sent as numbers, and the
        ''' reply's second element overwrites Brid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBRSBAL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBRSBAL(ByVal TS As String, ByVal ToDt As String, ByRef Brid As Double, ByVal acid As Double) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetBRSBAL", New Object() {TS, ToDt, Brid, acid})
            ' CType turns a Nothing in results(1) into 0. For example, a Brid of 5 sent out
            ' becomes 7 if the reply holds 7, and 0 if that element is empty, never keeping the
            ' old 5.
            Brid = CType(results(1),Double)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetBRSBALAsync(ByVal TS As String, ByVal ToDt As String, ByVal Brid As Double, ByVal acid As Double)
            Me.GetBRSBALAsync(TS, ToDt, Brid, acid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Brid is taken ByVal here, so any value the service returns for it is not written back.
        ''' </summary>
        Public Overloads Sub GetBRSBALAsync(ByVal TS As String, ByVal ToDt As String, ByVal Brid As Double, ByVal acid As Double, ByVal userState As Object)
            If (Me.GetBRSBALOperationCompleted Is Nothing) Then
                Me.GetBRSBALOperationCompleted = AddressOf Me.OnGetBRSBALOperationCompleted
            End If
            ' Four arguments in the same order as the synchronous GetBRSBAL.
            Me.InvokeAsync("GetBRSBAL", New Object() {TS, ToDt, Brid, acid}, Me.GetBRSBALOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBRSBALOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBRSBALCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBRSBALCompleted(Me, New GetBRSBALCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings in and a DataSet out, with no ByRef arguments, so only results(0) is read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPENDINGRENTAL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPENDINGRENTAL(ByVal TS As String, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetPENDINGRENTAL", New Object() {TS, Brcod})
            ' A Nothing DataSet is returned as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetPENDINGRENTALAsync(ByVal TS As String, ByVal Brcod As String)
            ' Forwards to the overload that takes a userState, passing Nothing, as the other short
            ' overloads do.
            Me.GetPENDINGRENTALAsync(TS, Brcod, Nothing)
        End Sub
        
    End Class
    
End Namespace
