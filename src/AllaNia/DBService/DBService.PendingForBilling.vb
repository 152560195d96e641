' Exposes a set of remote SOAP operations as methods on a client proxy, each returning a DataSet,
' a Boolean or a String from the service. Each operation comes in three shapes that share one
' path. A blocking method calls Invoke and casts the first result. A short async overload forwards
' Nothing as userState to the full async overload, which hands the same argument array to
' InvokeAsync. When an async call finishes, the base class calls a private completion handler,
' which wraps the outcome in that operation's event args and raises its Completed event. The state
' used here is one lazily created callback delegate per operation, plus the event backing fields.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBRCusOrdPending", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBRCusOrdPending(ByVal sCons As String, ByVal Brcod As String) As System.Data.DataSet
            ' Invoke looks up this method by the name string, so the string must match the method
            ' name exactly. The array is serialized by position against the declared parameters.
            ' Under the Wrapped style each value becomes a child element named after its VB
            ' parameter, so renaming sCons or Brcod changes what the service receives. A fault
            ' returned by the server surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("fvGetBRCusOrdPending", New Object() {sCons, Brcod})
            ' results(0) holds the return value; later slots would carry ByRef values, which none
            ' of these operations have. If the response has no return value, the cast yields
            ' Nothing instead of failing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBRCusOrdPendingAsync(ByVal sCons As String, ByVal Brcod As String)
            ' Passing Nothing as userState means this call cannot be told apart, in the completion
            ' event or in CancelAsync, from any other call started with Nothing.
            Me.fvGetBRCusOrdPendingAsync(sCons, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBRCusOrdPendingAsync(ByVal sCons As String, ByVal Brcod As String, ByVal userState As Object)
            ' The callback delegate is built on the first async call for this instance and reused
            ' afterwards, so repeated calls do not allocate a new delegate each time.
            If (Me.fvGetBRCusOrdPendingOperationCompleted Is Nothing) Then
                Me.fvGetBRCusOrdPendingOperationCompleted = AddressOf Me.OnfvGetBRCusOrdPendingOperationCompleted
            End If
            ' InvokeAsync returns at once. The response comes back later through the delegate,
            ' which the base class posts to the synchronization context that was current when this
            ' line ran. A call started on a UI thread therefore gets its event back on that
            ' thread.
            Me.InvokeAsync("fvGetBRCusOrdPending", New Object() {sCons, Brcod}, Me.fvGetBRCusOrdPendingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes the asynchronous call. arg is the
        ''' InvokeCompletedEventArgs built by the base class, typed as Object only because that is
        ''' the shape of the callback delegate.
        ''' </summary>
        Private Sub OnfvGetBRCusOrdPendingOperationCompleted(ByVal arg As Object)
            ' fvGetBRCusOrdPendingCompletedEvent is the hidden field VB creates for the
            ' fvGetBRCusOrdPendingCompleted event. When no handler is attached, the result,
            ' including any error, is dropped without being reported.
            If (Not (Me.fvGetBRCusOrdPendingCompletedEvent) Is Nothing) Then
                ' The cast is required because Results, Error, Cancelled and UserState are only
                ' reachable on the concrete type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole. A failed or cancelled call has no return value to read,
                ' so handlers check Error and Cancelled before touching the result.
                RaiseEvent fvGetBRCusOrdPendingCompleted(Me, New fvGetBRCusOrdPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBRCusOrdPendingFORBILLING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBRCusOrdPendingFORBILLING(ByVal sCons As String, ByVal Brcod As String) As System.Data.DataSet
            ' Takes the same two arguments in the same order as fvGetBRCusOrdPending; only the
            ' operation name differs. Calling one in place of the other compiles without complaint
            ' and asks the server for the other operation's data.
            Dim results() As Object = Me.Invoke("fvGetBRCusOrdPendingFORBILLING", New Object() {sCons, Brcod})
            ' If the response carries no DataSet, this returns Nothing rather than an empty
            ' DataSet, so callers test for Nothing before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBRCusOrdPendingFORBILLINGAsync(ByVal sCons As String, ByVal Brcod As String)
            Me.fvGetBRCusOrdPendingFORBILLINGAsync(sCons, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBRCusOrdPendingFORBILLINGAsync(ByVal sCons As String, ByVal Brcod As String, ByVal userState As Object)
            ' The field holds the callback that InvokeAsync will run. It is filled on first use so
            ' that it is bound to this instance's handler.
            If (Me.fvGetBRCusOrdPendingFORBILLINGOperationCompleted Is Nothing) Then
                Me.fvGetBRCusOrdPendingFORBILLINGOperationCompleted = AddressOf Me.OnfvGetBRCusOrdPendingFORBILLINGOperationCompleted
            End If
            ' This argument array must match the one in the blocking method above, element for
            ' element, since both feed the same server operation.
            Me.InvokeAsync("fvGetBRCusOrdPendingFORBILLING", New Object() {sCons, Brcod}, Me.fvGetBRCusOrdPendingFORBILLINGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBRCusOrdPendingFORBILLINGOperationCompleted(ByVal arg As Object)
            ' The check and the raise both run on the context the base class posts to. RaiseEvent
            ' runs each attached handler in turn before control returns to the base class.
            If (Not (Me.fvGetBRCusOrdPendingFORBILLINGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged, so a handler can match
                ' this completion to the userState given when the call was started.
                RaiseEvent fvGetBRCusOrdPendingFORBILLINGCompleted(Me, New fvGetBRCusOrdPendingFORBILLINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetQTNPENDINGFORBILLING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetQTNPENDINGFORBILLING(ByVal sC As String, ByVal Brcod As String, ByVal Cuscod As String) As System.Data.DataSet
            ' Three strings are sent in the order sC, Brcod, Cuscod. Because all three are String,
            ' a wrong order here still compiles, and the server receives each value under the
            ' wrong element name.
            Dim results() As Object = Me.Invoke("fvGetQTNPENDINGFORBILLING", New Object() {sC, Brcod, Cuscod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetQTNPENDINGFORBILLINGAsync(ByVal sC As String, ByVal Brcod As String, ByVal Cuscod As String)
            ' Passes Nothing as userState. A caller that needs to tell several pending calls of
            ' this operation apart must use the overload that takes userState.
            Me.fvGetQTNPENDINGFORBILLINGAsync(sC, Brcod, Cuscod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetQTNPENDINGFORBILLINGAsync(ByVal sC As String, ByVal Brcod As String, ByVal Cuscod As String, ByVal userState As Object)
            If (Me.fvGetQTNPENDINGFORBILLINGOperationCompleted Is Nothing) Then
                Me.fvGetQTNPENDINGFORBILLINGOperationCompleted = AddressOf Me.OnfvGetQTNPENDINGFORBILLINGOperationCompleted
            End If
            ' Returns before the response arrives. The result reaches callers only through
            ' fvGetQTNPENDINGFORBILLINGCompleted, never as a return value.
            Me.InvokeAsync("fvGetQTNPENDINGFORBILLING", New Object() {sC, Brcod, Cuscod}, Me.fvGetQTNPENDINGFORBILLINGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetQTNPENDINGFORBILLINGOperationCompleted(ByVal arg As Object)
            ' Skipping the event args when nothing is listening is only an optimization;
            ' RaiseEvent alone would also do nothing in that case.
            If (Not (Me.fvGetQTNPENDINGFORBILLINGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetQTNPENDINGFORBILLINGCompleted(Me, New fvGetQTNPENDINGFORBILLINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFORBILLEDIT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFORBILLEDIT(ByVal sC As String, ByVal Brcod As String, ByVal Billno As String) As System.Data.DataSet
            ' Nothing on this side inspects Billno; it is sent as given, so any check of its value
            ' is left to the service.
            Dim results() As Object = Me.Invoke("fvGetFORBILLEDIT", New Object() {sC, Brcod, Billno})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFORBILLEDITAsync(ByVal sC As String, ByVal Brcod As String, ByVal Billno As String)
            ' The short overload adds no behavior of its own; any change to this operation's
            ' parameters has to be made in both async overloads and in both argument arrays.
            Me.fvGetFORBILLEDITAsync(sC, Brcod, Billno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFORBILLEDITAsync(ByVal sC As String, ByVal Brcod As String, ByVal Billno As String, ByVal userState As Object)
            If (Me.fvGetFORBILLEDITOperationCompleted Is Nothing) Then
                Me.fvGetFORBILLEDITOperationCompleted = AddressOf Me.OnfvGetFORBILLEDITOperationCompleted
            End If
            ' The same array shape as in fvGetFORBILLEDIT, passed with the cached callback and the
            ' caller's userState.
            Me.InvokeAsync("fvGetFORBILLEDIT", New Object() {sC, Brcod, Billno}, Me.fvGetFORBILLEDITOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetFORBILLEDITOperationCompleted(ByVal arg As Object)
            ' The field name is the event name plus "Event", the convention VB uses for an event's
            ' hidden backing field.
            If (Not (Me.fvGetFORBILLEDITCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFORBILLEDITCompleted(Me, New fvGetFORBILLEDITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetQTNPENDINGDETAILFORBILLING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetQTNPENDINGDETAILFORBILLING(ByVal sC As String, ByVal Id As Double, ByVal WONO As String) As System.Data.DataSet
            ' Id is a Double, so it is written as an XML double. A whole number such as 42
            ' round-trips exactly, but not every integer above 2^53 (9,007,199,254,740,992) can be
            ' represented, so such keys may change before they leave this method.
            Dim results() As Object = Me.Invoke("fvGetQTNPENDINGDETAILFORBILLING", New Object() {sC, Id, WONO})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetQTNPENDINGDETAILFORBILLINGAsync(ByVal sC As String, ByVal Id As Double, ByVal WONO As String)
            ' Forwards the Double Id unchanged; no rounding or conversion happens between the
            ' overloads.
            Me.fvGetQTNPENDINGDETAILFORBILLINGAsync(sC, Id, WONO, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetQTNPENDINGDETAILFORBILLINGAsync(ByVal sC As String, ByVal Id As Double, ByVal WONO As String, ByVal userState As Object)
            If (Me.fvGetQTNPENDINGDETAILFORBILLINGOperationCompleted Is Nothing) Then
                Me.fvGetQTNPENDINGDETAILFORBILLINGOperationCompleted = AddressOf Me.OnfvGetQTNPENDINGDETAILFORBILLINGOperationCompleted
            End If
            ' Id is boxed into the Object array here; the serializer takes its XML type from the
            ' declared Double parameter, not from the boxed value.
            Me.InvokeAsync("fvGetQTNPENDINGDETAILFORBILLING", New Object() {sC, Id, WONO}, Me.fvGetQTNPENDINGDETAILFORBILLINGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetQTNPENDINGDETAILFORBILLINGOperationCompleted(ByVal arg As Object)
            ' When Cancelled is true, the call was stopped through CancelAsync with this call's
            ' userState, and the event still fires so handlers can clean up.
            If (Not (Me.fvGetQTNPENDINGDETAILFORBILLINGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetQTNPENDINGDETAILFORBILLINGCompleted(Me, New fvGetQTNPENDINGDETAILFORBILLINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPENDINGDCFORBILLING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPENDINGDCFORBILLING(ByVal sC As String, ByVal Brcod As String, ByVal Cuscod As String) As System.Data.DataSet
            ' The parameter list and order are the same as fvGetQTNPENDINGFORBILLING; only the
            ' operation name differs, which makes the two easy to confuse when editing callers.
            Dim results() As Object = Me.Invoke("fvGetPENDINGDCFORBILLING", New Object() {sC, Brcod, Cuscod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPENDINGDCFORBILLINGAsync(ByVal sC As String, ByVal Brcod As String, ByVal Cuscod As String)
            Me.fvGetPENDINGDCFORBILLINGAsync(sC, Brcod, Cuscod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPENDINGDCFORBILLINGAsync(ByVal sC As String, ByVal Brcod As String, ByVal Cuscod As String, ByVal userState As Object)
            If (Me.fvGetPENDINGDCFORBILLINGOperationCompleted Is Nothing) Then
                Me.fvGetPENDINGDCFORBILLINGOperationCompleted = AddressOf Me.OnfvGetPENDINGDCFORBILLINGOperationCompleted
            End If
            Me.InvokeAsync("fvGetPENDINGDCFORBILLING", New Object() {sC, Brcod, Cuscod}, Me.fvGetPENDINGDCFORBILLINGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPENDINGDCFORBILLINGOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPENDINGDCFORBILLINGCompletedEvent) Is Nothing) Then
                ' A failed request does not throw here. The exception travels in invokeArgs.Error
                ' into the event args, so an async caller sees failures only by reading Error in
                ' its handler.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPENDINGDCFORBILLINGCompleted(Me, New fvGetPENDINGDCFORBILLINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPENDINGDCDETAILFORBILLING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPENDINGDCDETAILFORBILLING(ByVal sC As String, ByVal Id As Double) As System.Data.DataSet
            ' Sends only sC and Id. Unlike fvGetQTNPENDINGDETAILFORBILLING, no WONO is passed, so
            ' Id is the only key sent besides sC.
            Dim results() As Object = Me.Invoke("fvGetPENDINGDCDETAILFORBILLING", New Object() {sC, Id})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPENDINGDCDETAILFORBILLINGAsync(ByVal sC As String, ByVal Id As Double)
            Me.fvGetPENDINGDCDETAILFORBILLINGAsync(sC, Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPENDINGDCDETAILFORBILLINGAsync(ByVal sC As String, ByVal Id As Double, ByVal userState As Object)
            If (Me.fvGetPENDINGDCDETAILFORBILLINGOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance's handler, so completions from one proxy never
                ' reach handlers attached to another proxy instance.
                Me.fvGetPENDINGDCDETAILFORBILLINGOperationCompleted = AddressOf Me.OnfvGetPENDINGDCDETAILFORBILLINGOperationCompleted
            End If
            Me.InvokeAsync("fvGetPENDINGDCDETAILFORBILLING", New Object() {sC, Id}, Me.fvGetPENDINGDCDETAILFORBILLINGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPENDINGDCDETAILFORBILLINGOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPENDINGDCDETAILFORBILLINGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPENDINGDCDETAILFORBILLINGCompleted(Me, New fvGetPENDINGDCDETAILFORBILLINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBrcusordDetSelected", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBrcusordDetSelected(ByVal sCons As String, ByVal DVn As String) As System.Data.DataSet
            ' DVn is a String, while the detail operations above take a numeric Id; the two kinds
            ' of key are not interchangeable on the wire.
            Dim results() As Object = Me.Invoke("fvGetBrcusordDetSelected", New Object() {sCons, DVn})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBrcusordDetSelectedAsync(ByVal sCons As String, ByVal DVn As String)
            Me.fvGetBrcusordDetSelectedAsync(sCons, DVn, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBrcusordDetSelectedAsync(ByVal sCons As String, ByVal DVn As String, ByVal userState As Object)
            If (Me.fvGetBrcusordDetSelectedOperationCompleted Is Nothing) Then
                Me.fvGetBrcusordDetSelectedOperationCompleted = AddressOf Me.OnfvGetBrcusordDetSelectedOperationCompleted
            End If
            ' The array order sCons, DVn must match the blocking method, because Wrapped
            ' serialization pairs each value with a parameter name by position.
            Me.InvokeAsync("fvGetBrcusordDetSelected", New Object() {sCons, DVn}, Me.fvGetBrcusordDetSelectedOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBrcusordDetSelectedOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBrcusordDetSelectedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBrcusordDetSelectedCompleted(Me, New fvGetBrcusordDetSelectedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fBDeleteCUSORDER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fBDeleteCUSORDER(ByVal sCons As String, ByVal ORDERNO As String, ByVal CODE As String, ByVal WSNAME As String, ByVal WSPWD As String) As Boolean
            ' The five values go in the order sCons, ORDERNO, CODE, WSNAME, WSPWD. All of them are
            ' strings, so only the match between this array and the parameter list keeps them in
            ' order.
            Dim results() As Object = Me.Invoke("fBDeleteCUSORDER", New Object() {sCons, ORDERNO, CODE, WSNAME, WSPWD})
            ' Converting to Boolean turns a missing result into False under VB rules, so an empty
            ' response reads the same as the server answering False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fBDeleteCUSORDERAsync(ByVal sCons As String, ByVal ORDERNO As String, ByVal CODE As String, ByVal WSNAME As String, ByVal WSPWD As String)
            Me.fBDeleteCUSORDERAsync(sCons, ORDERNO, CODE, WSNAME, WSPWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fBDeleteCUSORDERAsync(ByVal sCons As String, ByVal ORDERNO As String, ByVal CODE As String, ByVal WSNAME As String, ByVal WSPWD As String, ByVal userState As Object)
            If (Me.fBDeleteCUSORDEROperationCompleted Is Nothing) Then
                Me.fBDeleteCUSORDEROperationCompleted = AddressOf Me.OnfBDeleteCUSORDEROperationCompleted
            End If
            ' WSNAME and WSPWD travel in the SOAP body like every other argument; nothing on this
            ' side changes them.
            Me.InvokeAsync("fBDeleteCUSORDER", New Object() {sCons, ORDERNO, CODE, WSNAME, WSPWD}, Me.fBDeleteCUSORDEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfBDeleteCUSORDEROperationCompleted(ByVal arg As Object)
            If (Not (Me.fBDeleteCUSORDERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean outcome reaches async callers only inside the event args built here,
                ' boxed in Results.
                RaiseEvent fBDeleteCUSORDERCompleted(Me, New fBDeleteCUSORDERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbCREATEREORDFROMBRANCH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbCREATEREORDFROMBRANCH(ByVal RctXml As String, ByVal OrdXml As String, ByVal sCons As String) As String
            ' RctXml and OrdXml are plain String parameters. Their markup is escaped as text
            ' inside the SOAP body rather than embedded as elements, so the service receives them
            ' as strings.
            Dim results() As Object = Me.Invoke("fbCREATEREORDFROMBRANCH", New Object() {RctXml, OrdXml, sCons})
            ' Returns the String as received; a missing value stays Nothing rather than becoming
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbCREATEREORDFROMBRANCHAsync(ByVal RctXml As String, ByVal OrdXml As String, ByVal sCons As String)
            ' sCons is the last argument here, not the first as in the other operations, and the
            ' forwarding call keeps that order.
            Me.fbCREATEREORDFROMBRANCHAsync(RctXml, OrdXml, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbCREATEREORDFROMBRANCHAsync(ByVal RctXml As String, ByVal OrdXml As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbCREATEREORDFROMBRANCHOperationCompleted Is Nothing) Then
                Me.fbCREATEREORDFROMBRANCHOperationCompleted = AddressOf Me.OnfbCREATEREORDFROMBRANCHOperationCompleted
            End If
            Me.InvokeAsync("fbCREATEREORDFROMBRANCH", New Object() {RctXml, OrdXml, sCons}, Me.fbCREATEREORDFROMBRANCHOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbCREATEREORDFROMBRANCHOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbCREATEREORDFROMBRANCHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbCREATEREORDFROMBRANCHCompleted(Me, New fbCREATEREORDFROMBRANCHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTLPO(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String) As System.Data.DataSet
            ' The parameter names sc and BRCOD differ in case from sC and Brcod elsewhere. Element
            ' names follow these exact spellings and XML names are case-sensitive, so they must
            ' not be normalized.
            Dim results() As Object = Me.Invoke("fvGetTLPO", New Object() {sc, DVn, BRCOD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetTLPOAsync(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String)
            Me.fvGetTLPOAsync(sc, DVn, BRCOD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetTLPOAsync(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fvGetTLPOOperationCompleted Is Nothing) Then
                Me.fvGetTLPOOperationCompleted = AddressOf Me.OnfvGetTLPOOperationCompleted
            End If
            Me.InvokeAsync("fvGetTLPO", New Object() {sc, DVn, BRCOD}, Me.fvGetTLPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetTLPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTLPOCompletedEvent) Is Nothing) Then
                ' Handlers run on the context captured at the fvGetTLPOAsync call. When the call
                ' was started on the UI thread, handlers can update the UI without extra
                ' marshaling.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTLPOCompleted(Me, New fvGetTLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvcreateLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvcreateLPO(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sopt As Integer) As System.Data.DataSet
            ' Twenty-four values are packed by position: eighteen Strings, five Integers (range,
            ' Lev, All, Opt, Sopt) and one Double (into). Moving any of the eighteen strings in
            ' this array still compiles but sends values under the wrong element names.
            Dim results() As Object = Me.Invoke("fvcreateLPO", New Object() {sc, Dtf, Brcod, Dtt, range, into, Lev, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code, Sopt})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvcreateLPOAsync(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sopt As Integer)
            ' Forwards all twenty-four values plus Nothing. Any parameter added to fvcreateLPO
            ' must also be added here, in the full async overload and in both argument arrays, at
            ' the same position.
            Me.fvcreateLPOAsync(sc, Dtf, Brcod, Dtt, range, into, Lev, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code, Sopt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvcreateLPOAsync(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sopt As Integer, ByVal userState As Object)
            If (Me.fvcreateLPOOperationCompleted Is Nothing) Then
                Me.fvcreateLPOOperationCompleted = AddressOf Me.OnfvcreateLPOOperationCompleted
            End If
            ' This array must match the one in fvcreateLPO exactly; the two are kept in step by
            ' hand.
            Me.InvokeAsync("fvcreateLPO", New Object() {sc, Dtf, Brcod, Dtt, range, into, Lev, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code, Sopt}, Me.fvcreateLPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvcreateLPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvcreateLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If fvcreateLPOCompleted has no handler, nothing is raised, so a caller that
                ' starts fvcreateLPOAsync without subscribing never sees its result or its error.
                RaiseEvent fvcreateLPOCompleted(Me, New fvcreateLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
