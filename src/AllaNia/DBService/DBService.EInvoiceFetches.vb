' Wraps a set of remote SOAP operations as methods of a web-service client class, offering each
' operation both as a blocking call and as an event-based asynchronous call. A blocking call packs
' its arguments into an object array in parameter order, hands the array to Invoke with the
' operation name, and casts the first element of the reply to a DataSet or Boolean. An
' asynchronous call fills a per-operation callback field on first use, starts InvokeAsync with the
' same argument array and an optional userState, and returns at once. When the reply arrives, the
' matching private handler wraps the completion data in that operation's event-args type and
' raises its Completed event, but only if a handler is attached. Each operation name passed as a
' string must equal the name of the method that passes it, because Invoke looks up that method's
' SOAP mapping by name.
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
        ''' Completion callback handed to InvokeAsync for fbAddMHashcolZENNOMEX; it turns the
        ''' framework's generic completion object into the typed event for that operation.
        ''' </summary>
        Private Sub OnfbAddMHashcolZENNOMEXOperationCompleted(ByVal arg As Object)
            ' fbAddMHashcolZENNOMEXCompletedEvent is the hidden delegate field Visual Basic
            ' creates behind the fbAddMHashcolZENNOMEXCompleted event; it is Nothing while no
            ' handler is attached, so with no subscriber the reply, including any error, is
            ' dropped silently.
            If (Not (Me.fbAddMHashcolZENNOMEXCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always passes an InvokeCompletedEventArgs to
                ' the callback it was given.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four pieces are passed through unchanged: Results holds the deserialized
                ' return values, Error holds the exception if the call failed, Cancelled marks a
                ' cancelled call, and UserState is the object the caller supplied when starting
                ' the call.
                RaiseEvent fbAddMHashcolZENNOMEXCompleted(Me, New fbAddMHashcolZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_BANK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_BANK(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' Invoke blocks until the server replies and serializes the array elements against
            ' this method's parameters by position, so the array must list sConnStr and sCode in
            ' the same order as the signature; a SOAP fault from the server surfaces here as an
            ' exception.
            Dim results() As Object = Me.Invoke("fvGET_BANK", New Object() {sConnStr, sCode})
            ' results(0) is the operation's return value; if the server returns no DataSet, CType
            ' of Nothing gives Nothing, so callers have to check for it before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_BANKAsync(ByVal sConnStr As String, ByVal sCode As String)
            ' Convenience overload that starts the same call with no userState, leaving the
            ' completed event unable to tell this call apart from others by state.
            Me.fvGET_BANKAsync(sConnStr, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_BANKAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' The callback delegate is created only on the first asynchronous fvGET_BANK call and
            ' then reused, so every later call points at the same handler instance.
            If (Me.fvGET_BANKOperationCompleted Is Nothing) Then
                Me.fvGET_BANKOperationCompleted = AddressOf Me.OnfvGET_BANKOperationCompleted
            End If
            ' Returns immediately; the result comes back only through fvGET_BANKCompleted, and
            ' exceptions from the remote call arrive in the event's Error rather than being thrown
            ' here.
            Me.InvokeAsync("fvGET_BANK", New Object() {sConnStr, sCode}, Me.fvGET_BANKOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an fvGET_BANK request started by fvGET_BANKAsync finishes, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnfvGET_BANKOperationCompleted(ByVal arg As Object)
            ' With no handler attached to fvGET_BANKCompleted, nothing is raised and the returned
            ' DataSet is discarded.
            If (Not (Me.fvGET_BANKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState given to fvGET_BANKAsync comes back here unchanged, which lets a
                ' subscriber match replies to the calls that produced them.
                RaiseEvent fvGET_BANKCompleted(Me, New fvGET_BANKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_MOBILE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_MOBILE(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' Same call shape as fvGET_BANK: two strings in, in the order sConnStr then sCode, and
            ' the first reply element cast to a DataSet.
            Dim results() As Object = Me.Invoke("fvGET_MOBILE", New Object() {sConnStr, sCode})
            ' A reply without a DataSet yields Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_MOBILEAsync(ByVal sConnStr As String, ByVal sCode As String)
            ' Delegates to the three-argument overload with userState set to Nothing.
            Me.fvGET_MOBILEAsync(sConnStr, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_MOBILEAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' Lazily fills the fvGET_MOBILE callback field on first use; the field is kept per
            ' client instance, not shared across instances.
            If (Me.fvGET_MOBILEOperationCompleted Is Nothing) Then
                Me.fvGET_MOBILEOperationCompleted = AddressOf Me.OnfvGET_MOBILEOperationCompleted
            End If
            ' The argument array built here must match the one in fvGET_MOBILE, since both are
            ' serialized against the same operation mapping.
            Me.InvokeAsync("fvGET_MOBILE", New Object() {sConnStr, sCode}, Me.fvGET_MOBILEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGET_MOBILEOperationCompleted(ByVal arg As Object)
            ' A missing subscriber means the completion is ignored, including any Error carried by
            ' the reply.
            If (Not (Me.fvGET_MOBILECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in fvGET_MOBILECompletedEventArgs so handlers receive
                ' a type tied to this operation.
                RaiseEvent fvGET_MOBILECompleted(Me, New fvGET_MOBILECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddGroupmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddGroupmas(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' Arguments are sent in the order Ts, sCons; swapping them in the array would send
            ' each value under the other parameter's name.
            Dim results() As Object = Me.Invoke("fbAddGroupmas", New Object() {Ts, sCons})
            ' CType turns the first reply element into a Boolean; if that element is Nothing,
            ' Visual Basic converts it to False, so a missing value and a real False from the
            ' server look the same to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddGroupmasAsync(ByVal Ts As String, ByVal sCons As String)
            ' Starts fbAddGroupmas asynchronously without a userState.
            Me.fbAddGroupmasAsync(Ts, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddGroupmasAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            ' The delegate is built once and reused, so repeated asynchronous calls do not
            ' allocate new callbacks.
            If (Me.fbAddGroupmasOperationCompleted Is Nothing) Then
                Me.fbAddGroupmasOperationCompleted = AddressOf Me.OnfbAddGroupmasOperationCompleted
            End If
            ' Control returns to the caller before the server responds; the Boolean outcome
            ' reaches the caller only through fbAddGroupmasCompleted.
            Me.InvokeAsync("fbAddGroupmas", New Object() {Ts, sCons}, Me.fbAddGroupmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddGroupmasOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached to fbAddGroupmasCompleted.
            If (Not (Me.fbAddGroupmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds the raw reply array here; turning it into a Boolean is left
                ' to fbAddGroupmasCompletedEventArgs.
                RaiseEvent fbAddGroupmasCompleted(Me, New fbAddGroupmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAdd_PROFIT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAdd_PROFIT(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' Follows the same two-string, Boolean-returning shape as fbAddGroupmas, but targets
            ' the fbAdd_PROFIT operation.
            Dim results() As Object = Me.Invoke("fbAdd_PROFIT", New Object() {Ts, sCons})
            ' As with fbAddGroupmas, a Nothing reply element becomes False, for example when the
            ' response body carries no value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAdd_PROFITAsync(ByVal Ts As String, ByVal sCons As String)
            ' Forwards to the overload below with userState Nothing.
            Me.fbAdd_PROFITAsync(Ts, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAdd_PROFITAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            ' First asynchronous fbAdd_PROFIT call creates the callback; later calls find the
            ' field already set and skip this step.
            If (Me.fbAdd_PROFITOperationCompleted Is Nothing) Then
                Me.fbAdd_PROFITOperationCompleted = AddressOf Me.OnfbAdd_PROFITOperationCompleted
            End If
            ' Any failure of the remote call shows up later in the event's Error, not as an
            ' exception from this method.
            Me.InvokeAsync("fbAdd_PROFIT", New Object() {Ts, sCons}, Me.fbAdd_PROFITOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAdd_PROFITOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing delegate so RaiseEvent is only reached when a handler
            ' exists.
            If (Not (Me.fbAdd_PROFITCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data on to fbAdd_PROFITCompleted handlers.
                RaiseEvent fbAdd_PROFITCompleted(Me, New fbAdd_PROFITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_CRNHEADFORECANCEL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_CRNHEADFORECANCEL(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Five strings go out in the order Cs, Dt, BRCOD, Wusr, Wpwd; Wusr and Wpwd are sent
            ' as plain string parameters like the rest, and Dt is passed through as text without
            ' any parsing on the client side.
            Dim results() As Object = Me.Invoke("GET_CRNHEADFORECANCEL", New Object() {Cs, Dt, BRCOD, Wusr, Wpwd})
            ' Returns Nothing if the reply holds no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_CRNHEADFORECANCELAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Uses the six-argument overload with no userState.
            Me.GET_CRNHEADFORECANCELAsync(Cs, Dt, BRCOD, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_CRNHEADFORECANCELAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The GET_CRNHEADFORECANCEL callback field is set once and reused by every later
            ' asynchronous call on this instance.
            If (Me.GET_CRNHEADFORECANCELOperationCompleted Is Nothing) Then
                Me.GET_CRNHEADFORECANCELOperationCompleted = AddressOf Me.OnGET_CRNHEADFORECANCELOperationCompleted
            End If
            ' The array order here must match GET_CRNHEADFORECANCEL exactly, because both calls
            ' use the same operation mapping.
            Me.InvokeAsync("GET_CRNHEADFORECANCEL", New Object() {Cs, Dt, BRCOD, Wusr, Wpwd}, Me.GET_CRNHEADFORECANCELOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_CRNHEADFORECANCELOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and a discarded result.
            If (Not (Me.GET_CRNHEADFORECANCELCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the caller's userState back alongside the reply, the error and the
                ' cancelled flag.
                RaiseEvent GET_CRNHEADFORECANCELCompleted(Me, New GET_CRNHEADFORECANCELCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_INVDETFOREINVOICE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_INVDETFOREINVOICE(ByVal Cs As String, ByVal Billno As String, ByVal BDt As String, ByVal Typ As String, ByVal BRCOD As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Eight arguments are sent by position: index 0 is Cs, 1 Billno, 2 BDt, 3 Typ, 4
            ' BRCOD, 5 Unit, 6 Wusr, 7 Wpwd; Unit is boxed as an Integer and is serialized as a
            ' number, while Typ here is a String.
            Dim results() As Object = Me.Invoke("GET_INVDETFOREINVOICE", New Object() {Cs, Billno, BDt, Typ, BRCOD, Unit, Wusr, Wpwd})
            ' The first reply element becomes the returned DataSet, or Nothing if the server sent
            ' none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_INVDETFOREINVOICEAsync(ByVal Cs As String, ByVal Billno As String, ByVal BDt As String, ByVal Typ As String, ByVal BRCOD As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards the eight values with userState Nothing.
            Me.GET_INVDETFOREINVOICEAsync(Cs, Billno, BDt, Typ, BRCOD, Unit, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_INVDETFOREINVOICEAsync(ByVal Cs As String, ByVal Billno As String, ByVal BDt As String, ByVal Typ As String, ByVal BRCOD As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Creates the GET_INVDETFOREINVOICE callback only on the first asynchronous call.
            If (Me.GET_INVDETFOREINVOICEOperationCompleted Is Nothing) Then
                Me.GET_INVDETFOREINVOICEOperationCompleted = AddressOf Me.OnGET_INVDETFOREINVOICEOperationCompleted
            End If
            ' Repeats the eight-element array in the same order as the blocking method; if a
            ' parameter is added or moved, both arrays and both signatures have to change
            ' together.
            Me.InvokeAsync("GET_INVDETFOREINVOICE", New Object() {Cs, Billno, BDt, Typ, BRCOD, Unit, Wusr, Wpwd}, Me.GET_INVDETFOREINVOICEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_INVDETFOREINVOICEOperationCompleted(ByVal arg As Object)
            ' Silently skips the completion when GET_INVDETFOREINVOICECompleted has no handler.
            If (Not (Me.GET_INVDETFOREINVOICECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState for GET_INVDETFOREINVOICECompleted
                ' handlers.
                RaiseEvent GET_INVDETFOREINVOICECompleted(Me, New GET_INVDETFOREINVOICECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_INVHEADFORECANCEL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_INVHEADFORECANCEL(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Same five-string layout as GET_CRNHEADFORECANCEL (Cs, Dt, BRCOD, Wusr, Wpwd), but
            ' sent to the GET_INVHEADFORECANCEL operation.
            Dim results() As Object = Me.Invoke("GET_INVHEADFORECANCEL", New Object() {Cs, Dt, BRCOD, Wusr, Wpwd})
            ' A reply without a DataSet gives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_INVHEADFORECANCELAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Starts the call with no userState.
            Me.GET_INVHEADFORECANCELAsync(Cs, Dt, BRCOD, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_INVHEADFORECANCELAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Fills the callback field on first use only.
            If (Me.GET_INVHEADFORECANCELOperationCompleted Is Nothing) Then
                Me.GET_INVHEADFORECANCELOperationCompleted = AddressOf Me.OnGET_INVHEADFORECANCELOperationCompleted
            End If
            ' Does not wait for the server; the DataSet arrives later through
            ' GET_INVHEADFORECANCELCompleted.
            Me.InvokeAsync("GET_INVHEADFORECANCEL", New Object() {Cs, Dt, BRCOD, Wusr, Wpwd}, Me.GET_INVHEADFORECANCELOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_INVHEADFORECANCELOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply is thrown away.
            If (Not (Me.GET_INVHEADFORECANCELCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed completion event with the caller's userState attached.
                RaiseEvent GET_INVHEADFORECANCELCompleted(Me, New GET_INVHEADFORECANCELCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_INVHEADFORECRNOTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_INVHEADFORECRNOTE(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Unlike GET_INVDETFOREINVOICE, Unit sits at index 3 here (Cs, Dt, BRCOD, Unit, Wusr,
            ' Wpwd), so copying an array between the two methods would shift the values out of
            ' place.
            Dim results() As Object = Me.Invoke("GET_INVHEADFORECRNOTE", New Object() {Cs, Dt, BRCOD, Unit, Wusr, Wpwd})
            ' Returns Nothing when no DataSet comes back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_INVHEADFORECRNOTEAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String)
            ' Overload that supplies Nothing as the userState.
            Me.GET_INVHEADFORECRNOTEAsync(Cs, Dt, BRCOD, Unit, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_INVHEADFORECRNOTEAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazily creates the GET_INVHEADFORECRNOTE callback on the first asynchronous call.
            If (Me.GET_INVHEADFORECRNOTEOperationCompleted Is Nothing) Then
                Me.GET_INVHEADFORECRNOTEOperationCompleted = AddressOf Me.OnGET_INVHEADFORECRNOTEOperationCompleted
            End If
            ' The six-element array keeps the same order as the blocking method, with Unit boxed
            ' as an Integer at index 3.
            Me.InvokeAsync("GET_INVHEADFORECRNOTE", New Object() {Cs, Dt, BRCOD, Unit, Wusr, Wpwd}, Me.GET_INVHEADFORECRNOTEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_INVHEADFORECRNOTEOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.GET_INVHEADFORECRNOTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion data to GET_INVHEADFORECRNOTECompleted handlers.
                RaiseEvent GET_INVHEADFORECRNOTECompleted(Me, New GET_INVHEADFORECRNOTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_INVHEADFOREINVOICE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_INVHEADFOREINVOICE(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Same five-string argument layout as GET_INVHEADFORECANCEL, but bound to the
            ' GET_INVHEADFOREINVOICE operation.
            Dim results() As Object = Me.Invoke("GET_INVHEADFOREINVOICE", New Object() {Cs, Dt, BRCOD, Wusr, Wpwd})
            ' The result is Nothing when the reply holds no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_INVHEADFOREINVOICEAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Starts the asynchronous call with no userState.
            Me.GET_INVHEADFOREINVOICEAsync(Cs, Dt, BRCOD, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_INVHEADFOREINVOICEAsync(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Builds the callback only once per client instance.
            If (Me.GET_INVHEADFOREINVOICEOperationCompleted Is Nothing) Then
                Me.GET_INVHEADFOREINVOICEOperationCompleted = AddressOf Me.OnGET_INVHEADFOREINVOICEOperationCompleted
            End If
            ' Returns immediately; success or failure is reported only through
            ' GET_INVHEADFOREINVOICECompleted.
            Me.InvokeAsync("GET_INVHEADFOREINVOICE", New Object() {Cs, Dt, BRCOD, Wusr, Wpwd}, Me.GET_INVHEADFOREINVOICEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_INVHEADFOREINVOICEOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no subscriber.
            If (Not (Me.GET_INVHEADFOREINVOICECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw completion data on inside
                ' GET_INVHEADFOREINVOICECompletedEventArgs.
                RaiseEvent GET_INVHEADFOREINVOICECompleted(Me, New GET_INVHEADFOREINVOICECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptEINVbill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptEINVbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As System.Data.DataSet
            ' Four arguments in the order sConnStr, Billno, Brcod, Typ; here Typ is an Integer and
            ' is serialized as a number, unlike the String Typ of GET_INVDETFOREINVOICE.
            Dim results() As Object = Me.Invoke("fvRptEINVbill", New Object() {sConnStr, Billno, Brcod, Typ})
            ' Returns Nothing if the server sends back no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvRptEINVbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer)
            ' Forwards to the five-argument overload with userState Nothing.
            Me.fvRptEINVbillAsync(sConnStr, Billno, Brcod, Typ, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvRptEINVbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal userState As Object)
            ' Sets the fvRptEINVbill callback field on first use and reuses it afterwards.
            If (Me.fvRptEINVbillOperationCompleted Is Nothing) Then
                Me.fvRptEINVbillOperationCompleted = AddressOf Me.OnfvRptEINVbillOperationCompleted
            End If
            ' The reply is delivered later through fvRptEINVbillCompleted, with any failure in its
            ' Error.
            Me.InvokeAsync("fvRptEINVbill", New Object() {sConnStr, Billno, Brcod, Typ}, Me.fvRptEINVbillOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptEINVbillOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is ignored.
            If (Not (Me.fvRptEINVbillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvRptEINVbillCompleted with the caller's userState passed back.
                RaiseEvent fvRptEINVbillCompleted(Me, New fvRptEINVbillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetQRCODINVOICEFROPRINT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQRCODINVOICEFROPRINT(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String) As System.Data.DataSet
            ' Sends sCons, Opt, dtf, dtt and Brcod in that order; the two date-range values dtf
            ' and dtt are plain strings, so the client performs no date validation or formatting
            ' before sending them.
            Dim results() As Object = Me.Invoke("GetQRCODINVOICEFROPRINT", New Object() {sCons, Opt, dtf, dtt, Brcod})
            ' Nothing is returned when the reply contains no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQRCODINVOICEFROPRINTAsync(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String)
            ' Uses the overload below with no userState.
            Me.GetQRCODINVOICEFROPRINTAsync(sCons, Opt, dtf, dtt, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQRCODINVOICEFROPRINTAsync(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal userState As Object)
            ' Creates the GetQRCODINVOICEFROPRINT callback only on the first asynchronous call.
            If (Me.GetQRCODINVOICEFROPRINTOperationCompleted Is Nothing) Then
                Me.GetQRCODINVOICEFROPRINTOperationCompleted = AddressOf Me.OnGetQRCODINVOICEFROPRINTOperationCompleted
            End If
            ' The array mirrors the blocking call's argument order and is serialized against the
            ' same operation mapping.
            Me.InvokeAsync("GetQRCODINVOICEFROPRINT", New Object() {sCons, Opt, dtf, dtt, Brcod}, Me.GetQRCODINVOICEFROPRINTOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQRCODINVOICEFROPRINTOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing subscribes to GetQRCODINVOICEFROPRINTCompleted.
            If (Not (Me.GetQRCODINVOICEFROPRINTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for GetQRCODINVOICEFROPRINTCompleted handlers.
                RaiseEvent GetQRCODINVOICEFROPRINTCompleted(Me, New GetQRCODINVOICEFROPRINTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetQRCODCRNOTEFROPRINT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQRCODCRNOTEFROPRINT(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String) As System.Data.DataSet
            ' Same five-string shape as GetQRCODINVOICEFROPRINT (sCons, Opt, dtf, dtt, Brcod),
            ' sent to the GetQRCODCRNOTEFROPRINT operation instead.
            Dim results() As Object = Me.Invoke("GetQRCODCRNOTEFROPRINT", New Object() {sCons, Opt, dtf, dtt, Brcod})
            ' Returns Nothing when the reply holds no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQRCODCRNOTEFROPRINTAsync(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String)
            ' Starts the call with userState Nothing.
            Me.GetQRCODCRNOTEFROPRINTAsync(sCons, Opt, dtf, dtt, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQRCODCRNOTEFROPRINTAsync(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal userState As Object)
            ' The callback field is filled once and reused by later asynchronous calls on this
            ' instance.
            If (Me.GetQRCODCRNOTEFROPRINTOperationCompleted Is Nothing) Then
                Me.GetQRCODCRNOTEFROPRINTOperationCompleted = AddressOf Me.OnGetQRCODCRNOTEFROPRINTOperationCompleted
            End If
            ' Returns before the server answers; the outcome arrives only through
            ' GetQRCODCRNOTEFROPRINTCompleted.
            Me.InvokeAsync("GetQRCODCRNOTEFROPRINT", New Object() {sCons, Opt, dtf, dtt, Brcod}, Me.GetQRCODCRNOTEFROPRINTOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQRCODCRNOTEFROPRINTOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached, so the result is lost.
            If (Not (Me.GetQRCODCRNOTEFROPRINTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event carrying the reply, any error, the cancelled flag and the
                ' caller's userState.
                RaiseEvent GetQRCODCRNOTEFROPRINTCompleted(Me, New GetQRCODCRNOTEFROPRINTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
