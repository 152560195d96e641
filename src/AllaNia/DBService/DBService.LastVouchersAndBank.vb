' Calls operations of a remote SOAP web service over HTTP through SoapHttpClientProtocol, and each
' operation gets a blocking function, a pair of Async overloads and a private completion handler.
' A blocking call passes the operation name and an argument array, in declared parameter order, to
' Invoke, then casts element 0 of the returned array to the declared type. An Async call stores a
' delegate to its handler in a per-operation field on first use and passes it to InvokeAsync. When
' the reply or a failure arrives, the handler wraps the base class's results in a typed event-args
' object and raises that operation's Completed event, but only if something is subscribed. The
' fvGetLast functions return a Double and fvGetmacid returns DataSets, while the fb functions
' return a Boolean, except fbAdd_CLVALall, which returns a String.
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
        ''' Starts fvGetLastPRVou without blocking the caller; userState is not sent to the server
        ''' but comes back unchanged in the completed event args, so a caller with several calls in
        ''' flight can match each reply to its request.
        ''' </summary>
        Public Overloads Sub fvGetLastPRVouAsync(ByVal sCons As String, ByVal userState As Object)
            ' The delegate is created only once and then kept in the field, so later calls reuse
            ' it; the field stays Nothing until the first asynchronous call of this operation.
            If (Me.fvGetLastPRVouOperationCompleted Is Nothing) Then
                Me.fvGetLastPRVouOperationCompleted = AddressOf Me.OnfvGetLastPRVouOperationCompleted
            End If
            ' The name string must equal the name of a method on this class that carries the SOAP
            ' attributes, because the base class reads the message layout from that method; the
            ' array must list arguments in that method's parameter order.
            Me.InvokeAsync("fvGetLastPRVou", New Object() {sCons}, Me.fvGetLastPRVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished asynchronous call, with arg holding the
        ''' InvokeCompletedEventArgs built by the base class; under the event-based async pattern it
        ''' is posted to the synchronization context captured when InvokeAsync was called, so with a
        ''' UI context the handlers run on the UI thread.
        ''' </summary>
        Private Sub OnfvGetLastPRVouOperationCompleted(ByVal arg As Object)
            ' fvGetLastPRVouCompletedEvent is the hidden backing field that Visual Basic creates
            ' for the fvGetLastPRVouCompleted event; it is Nothing while no handler is attached,
            ' and in that case the reply is dropped without building any event args.
            If (Not (Me.fvGetLastPRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, together with Error and Cancelled; a
                ' failed call is reported by Error holding the exception rather than by a throw
                ' here, so subscribers must check Error before reading the result.
                RaiseEvent fvGetLastPRVouCompleted(Me, New fvGetLastPRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Literal use and Wrapped style, the request body is one element named after the
        ''' operation, with one child element per parameter named after that parameter, so renaming
        ''' X changes the XML that is sent; the first argument is sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastODRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastODRVou(ByVal X As String) As Double
            ' Invoke blocks until the reply has been parsed; a SOAP fault from the service
            ' surfaces as a SoapException and a transport failure as a WebException, and both
            ' reach the caller because nothing here catches them.
            Dim results() As Object = Me.Invoke("fvGetLastODRVou", New Object() {X})
            ' Element 0 of the results array is the return value; ByRef parameters, when an
            ' operation has them, follow from index 1, as fvGetmacid shows.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so a handler cannot tell concurrent fvGetLastODRVou calls
        ''' started through this overload apart by their state.
        ''' </summary>
        Public Overloads Sub fvGetLastODRVouAsync(ByVal X As String)
            Me.fvGetLastODRVouAsync(X, Nothing)
        End Sub
        
        ''' <summary>
        ''' The field must hold the delegate before InvokeAsync reads it, because that value is what
        ''' routes the finished call back to OnfvGetLastODRVouOperationCompleted.
        ''' </summary>
        Public Overloads Sub fvGetLastODRVouAsync(ByVal X As String, ByVal userState As Object)
            If (Me.fvGetLastODRVouOperationCompleted Is Nothing) Then
                Me.fvGetLastODRVouOperationCompleted = AddressOf Me.OnfvGetLastODRVouOperationCompleted
            End If
            ' Each operation has its own completion field and event, so replies to this call go
            ' only to OnfvGetLastODRVouOperationCompleted and to subscribers of
            ' fvGetLastODRVouCompleted.
            Me.InvokeAsync("fvGetLastODRVou", New Object() {X}, Me.fvGetLastODRVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastODRVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastODRVouCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class passing InvokeCompletedEventArgs to callbacks
                ' given to InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' For this operation, element 0 of Results is the Double that the blocking
                ' fvGetLastODRVou would have returned.
                RaiseEvent fvGetLastODRVouCompleted(Me, New fvGetLastODRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string in this attribute and the name passed to Invoke must agree with what
        ''' the service exposes; changing only one side breaks the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastOCRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastOCRVou(ByVal X As String) As Double
            Dim results() As Object = Me.Invoke("fvGetLastOCRVou", New Object() {X})
            ' CType unboxes the reply; if element 0 were Nothing, Visual Basic conversion rules
            ' would give 0 here instead of throwing.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fvGetLastOCRVouAsync(ByVal X As String)
            Me.fvGetLastOCRVouAsync(X, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLastOCRVouAsync(ByVal X As String, ByVal userState As Object)
            If (Me.fvGetLastOCRVouOperationCompleted Is Nothing) Then
                Me.fvGetLastOCRVouOperationCompleted = AddressOf Me.OnfvGetLastOCRVouOperationCompleted
            End If
            Me.InvokeAsync("fvGetLastOCRVou", New Object() {X}, Me.fvGetLastOCRVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastOCRVouOperationCompleted(ByVal arg As Object)
            ' Checking the backing field first means that a finished call with no subscriber costs
            ' nothing beyond the base class's own bookkeeping.
            If (Not (Me.fvGetLastOCRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastOCRVouCompleted(Me, New fvGetLastOCRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastOpVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastOpVou(ByVal sCons As String) As Double
            Dim results() As Object = Me.Invoke("fvGetLastOpVou", New Object() {sCons})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fvGetLastOpVouAsync(ByVal sCons As String)
            Me.fvGetLastOpVouAsync(sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued, and the result arrives only through
        ''' fvGetLastOpVouCompleted; a handler therefore has to be attached before the call
        ''' finishes, most simply before starting it, or the guard in the completion handler drops
        ''' the reply.
        ''' </summary>
        Public Overloads Sub fvGetLastOpVouAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetLastOpVouOperationCompleted Is Nothing) Then
                Me.fvGetLastOpVouOperationCompleted = AddressOf Me.OnfvGetLastOpVouOperationCompleted
            End If
            Me.InvokeAsync("fvGetLastOpVou", New Object() {sCons}, Me.fvGetLastOpVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastOpVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastOpVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastOpVouCompleted(Me, New fvGetLastOpVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastJV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastJV(ByVal sCons As String) As Double
            ' Because Invoke blocks, calling this from a UI thread freezes that thread until the
            ' service replies or the protocol's Timeout runs out.
            Dim results() As Object = Me.Invoke("fvGetLastJV", New Object() {sCons})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fvGetLastJVAsync(ByVal sCons As String)
            Me.fvGetLastJVAsync(sCons, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLastJVAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetLastJVOperationCompleted Is Nothing) Then
                Me.fvGetLastJVOperationCompleted = AddressOf Me.OnfvGetLastJVOperationCompleted
            End If
            Me.InvokeAsync("fvGetLastJV", New Object() {sCons}, Me.fvGetLastJVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastJVOperationCompleted(ByVal arg As Object)
            ' RaiseEvent calls the attached handlers in the order they were attached; if one
            ' handler throws, the handlers after it are not called.
            If (Not (Me.fvGetLastJVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastJVCompleted(Me, New fvGetLastJVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastMJV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastMJV(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Double
            ' The serializer matches array entries to parameters by position, so reordering sCons,
            ' Wusr and Wpwd here would move values into other elements without any error.
            Dim results() As Object = Me.Invoke("fvGetLastMJV", New Object() {sCons, Wusr, Wpwd})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fvGetLastMJVAsync(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards all three arguments unchanged and passes Nothing as the state.
            Me.fvGetLastMJVAsync(sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLastMJVAsync(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetLastMJVOperationCompleted Is Nothing) Then
                Me.fvGetLastMJVOperationCompleted = AddressOf Me.OnfvGetLastMJVOperationCompleted
            End If
            ' The argument order must match the blocking fvGetLastMJV: sCons, then Wusr, then
            ' Wpwd.
            Me.InvokeAsync("fvGetLastMJV", New Object() {sCons, Wusr, Wpwd}, Me.fvGetLastMJVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastMJVOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastMJVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the reply but not the argument values that were sent; a
                ' handler that needs them has to get them through userState.
                RaiseEvent fvGetLastMJVCompleted(Me, New fvGetLastMJVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastSV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastSV(ByVal sCons As String) As Double
            Dim results() As Object = Me.Invoke("fvGetLastSV", New Object() {sCons})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fvGetLastSVAsync(ByVal sCons As String)
            Me.fvGetLastSVAsync(sCons, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLastSVAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetLastSVOperationCompleted Is Nothing) Then
                Me.fvGetLastSVOperationCompleted = AddressOf Me.OnfvGetLastSVOperationCompleted
            End If
            ' The one-element array matches the single sCons parameter; adding a parameter means
            ' extending this array, the blocking function's array and both Async overloads
            ' together.
            Me.InvokeAsync("fvGetLastSV", New Object() {sCons}, Me.fvGetLastSVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastSVOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastSVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastSVCompleted(Me, New fvGetLastSVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastSRV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastSRV(ByVal sCons As String) As Double
            Dim results() As Object = Me.Invoke("fvGetLastSRV", New Object() {sCons})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fvGetLastSRVAsync(ByVal sCons As String)
            Me.fvGetLastSRVAsync(sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same flow as fvGetLastSVAsync and differs only in the operation name, so the
        ''' same sCons reaches a different service method.
        ''' </summary>
        Public Overloads Sub fvGetLastSRVAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetLastSRVOperationCompleted Is Nothing) Then
                Me.fvGetLastSRVOperationCompleted = AddressOf Me.OnfvGetLastSRVOperationCompleted
            End If
            Me.InvokeAsync("fvGetLastSRV", New Object() {sCons}, Me.fvGetLastSRVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLastSRVOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastSRVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLastSRVCompleted(Me, New fvGetLastSRVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAdd_NARM", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAdd_NARM(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' The service's Boolean reply is in element 0; under Visual Basic rules CType turns a
            ' Nothing reply into False instead of throwing.
            Dim results() As Object = Me.Invoke("fbAdd_NARM", New Object() {Ts, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAdd_NARMAsync(ByVal Ts As String, ByVal sCons As String)
            Me.fbAdd_NARMAsync(Ts, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbAdd_NARMAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbAdd_NARMOperationCompleted Is Nothing) Then
                Me.fbAdd_NARMOperationCompleted = AddressOf Me.OnfbAdd_NARMOperationCompleted
            End If
            Me.InvokeAsync("fbAdd_NARM", New Object() {Ts, sCons}, Me.fbAdd_NARMOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAdd_NARMOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAdd_NARMCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAdd_NARMCompleted(Me, New fbAdd_NARMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAdd_CLVAL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAdd_CLVAL(ByVal BRCOD As String, ByVal DT As String, ByVal AMT As Double, ByVal sCons As String) As Boolean
            ' AMT is boxed into the Object array and serialized as an XML double, which is
            ' independent of the client's culture, so 1500.5 is sent as 1500.5 even where the
            ' local format would write 1500,5; DT stays a string and is sent exactly as the caller
            ' formatted it.
            Dim results() As Object = Me.Invoke("fbAdd_CLVAL", New Object() {BRCOD, DT, AMT, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAdd_CLVALAsync(ByVal BRCOD As String, ByVal DT As String, ByVal AMT As Double, ByVal sCons As String)
            Me.fbAdd_CLVALAsync(BRCOD, DT, AMT, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbAdd_CLVALAsync(ByVal BRCOD As String, ByVal DT As String, ByVal AMT As Double, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbAdd_CLVALOperationCompleted Is Nothing) Then
                Me.fbAdd_CLVALOperationCompleted = AddressOf Me.OnfbAdd_CLVALOperationCompleted
            End If
            ' Keeps the same argument order as the blocking call: BRCOD, DT, AMT, sCons.
            Me.InvokeAsync("fbAdd_CLVAL", New Object() {BRCOD, DT, AMT, sCons}, Me.fbAdd_CLVALOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAdd_CLVALOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAdd_CLVALCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAdd_CLVALCompleted(Me, New fbAdd_CLVALCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMacid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddMacid(ByVal Ts As String, ByVal sCons As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddMacid", New Object() {Ts, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddMacidAsync(ByVal Ts As String, ByVal sCons As String)
            Me.fbAddMacidAsync(Ts, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbAddMacidAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbAddMacidOperationCompleted Is Nothing) Then
                Me.fbAddMacidOperationCompleted = AddressOf Me.OnfbAddMacidOperationCompleted
            End If
            Me.InvokeAsync("fbAddMacid", New Object() {Ts, sCons}, Me.fbAddMacidOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddMacidOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMacidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddMacidCompleted(Me, New fbAddMacidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XML element names are case-sensitive, so the lowercase m in fvGetmacid has to stay as it
        ''' is, to match the service operation rather than the casing used in fbAddMacid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetmacid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetmacid(ByVal sCons As String, ByRef RsDet As System.Data.DataSet) As System.Data.DataSet
            ' RsDet is also sent in the request, so whatever the caller passes goes to the service
            ' before the reply replaces it.
            Dim results() As Object = Me.Invoke("fvGetmacid", New Object() {sCons, RsDet})
            ' The return value is at index 0 and the updated RsDet at index 1; for a reply {dsA,
            ' dsB}, the function returns dsA and the caller's RsDet now points to dsB instead of
            ' the DataSet that was passed in.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The Async overloads take RsDet ByVal, so the caller's variable is never replaced; the
        ''' second DataSet can only be reached through the Results array carried by
        ''' fvGetmacidCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub fvGetmacidAsync(ByVal sCons As String, ByVal RsDet As System.Data.DataSet)
            Me.fvGetmacidAsync(sCons, RsDet, Nothing)
        End Sub
        
        Public Overloads Sub fvGetmacidAsync(ByVal sCons As String, ByVal RsDet As System.Data.DataSet, ByVal userState As Object)
            If (Me.fvGetmacidOperationCompleted Is Nothing) Then
                Me.fvGetmacidOperationCompleted = AddressOf Me.OnfvGetmacidOperationCompleted
            End If
            Me.InvokeAsync("fvGetmacid", New Object() {sCons, RsDet}, Me.fvGetmacidOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetmacidOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetmacidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds both DataSets here, at index 0 and index 1, in the same order as
                ' in the blocking call.
                RaiseEvent fvGetmacidCompleted(Me, New fvGetmacidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAdd_CLVALall", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAdd_CLVALall(ByVal Xs As String, ByVal DT As String, ByVal sCons As String) As String
            ' Unlike fbAdd_CLVAL, this call takes no amount and gets a String back; CType passes a
            ' Nothing reply through as Nothing rather than as an empty string.
            Dim results() As Object = Me.Invoke("fbAdd_CLVALall", New Object() {Xs, DT, sCons})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAdd_CLVALallAsync(ByVal Xs As String, ByVal DT As String, ByVal sCons As String)
            Me.fbAdd_CLVALallAsync(Xs, DT, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbAdd_CLVALallAsync(ByVal Xs As String, ByVal DT As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbAdd_CLVALallOperationCompleted Is Nothing) Then
                Me.fbAdd_CLVALallOperationCompleted = AddressOf Me.OnfbAdd_CLVALallOperationCompleted
            End If
            Me.InvokeAsync("fbAdd_CLVALall", New Object() {Xs, DT, sCons}, Me.fbAdd_CLVALallOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAdd_CLVALallOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAdd_CLVALallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAdd_CLVALallCompleted(Me, New fbAdd_CLVALallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_BANK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_BANK(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' Has the same two-string shape (Ts, sCons) and Boolean reply as fbAdd_NARM and
            ' fbAddMacid; only the operation name differs, and that name alone decides which
            ' service method runs.
            Dim results() As Object = Me.Invoke("fbADD_BANK", New Object() {Ts, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbADD_BANKAsync(ByVal Ts As String, ByVal sCons As String)
            Me.fbADD_BANKAsync(Ts, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbADD_BANKAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbADD_BANKOperationCompleted Is Nothing) Then
                Me.fbADD_BANKOperationCompleted = AddressOf Me.OnfbADD_BANKOperationCompleted
            End If
            Me.InvokeAsync("fbADD_BANK", New Object() {Ts, sCons}, Me.fbADD_BANKOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbADD_BANKOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbADD_BANKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbADD_BANKCompleted(Me, New fbADD_BANKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_MOBILE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_MOBILE(ByVal No As String, ByVal Nm As String, ByVal sCons As String) As Boolean
            ' No and Nm are sent as strings, so characters such as leading zeros in No reach the
            ' service unchanged.
            Dim results() As Object = Me.Invoke("fbADD_MOBILE", New Object() {No, Nm, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbADD_MOBILEAsync(ByVal No As String, ByVal Nm As String, ByVal sCons As String)
            Me.fbADD_MOBILEAsync(No, Nm, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbADD_MOBILEAsync(ByVal No As String, ByVal Nm As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbADD_MOBILEOperationCompleted Is Nothing) Then
                Me.fbADD_MOBILEOperationCompleted = AddressOf Me.OnfbADD_MOBILEOperationCompleted
            End If
            Me.InvokeAsync("fbADD_MOBILE", New Object() {No, Nm, sCons}, Me.fbADD_MOBILEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbADD_MOBILEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbADD_MOBILECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Follows the same guard-and-wrap steps as every other handler; element 0 of the
                ' Results passed to fbADD_MOBILECompletedEventArgs is the Boolean reply.
                RaiseEvent fbADD_MOBILECompleted(Me, New fbADD_MOBILECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
