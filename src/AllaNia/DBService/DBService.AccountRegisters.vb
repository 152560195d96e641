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
        ''' The action URI and the request and response namespaces must match the service's WSDL
        ''' exactly. Literal with Wrapped means the arguments are sent inside one element named
        ''' after the operation, in the order listed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetIntCal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetIntCal(ByVal sConnStr As String, ByVal Dtf As String, ByVal Dtt As String, ByVal sBrcod As String, ByVal Accod As String, ByVal Opt As String, ByVal usr As String, ByVal pwd As String) As System.Data.DataSet
            ' Invoke finds this method by the name string and reads its parameters by reflection.
            ' Renaming the method without changing the string, or reordering the array against the
            ' signature, breaks serialization. The SOAP fault or transport exception is thrown
            ' straight to the caller.
            Dim results() As Object = Me.Invoke("fvGetIntCal", New Object() {sConnStr, Dtf, Dtt, sBrcod, Accod, Opt, usr, pwd})
            ' The return value is always results(0). A nil DataSet from the server comes back as
            ' Nothing, so callers must check before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The DataSet reaches the caller only through
        ''' the fvGetIntCalCompleted event, never as a return value.
        ''' </summary>
        Public Overloads Sub fvGetIntCalAsync(ByVal sConnStr As String, ByVal Dtf As String, ByVal Dtt As String, ByVal sBrcod As String, ByVal Accod As String, ByVal Opt As String, ByVal usr As String, ByVal pwd As String)
            ' With no userState, every call shares one null key. A second call started before the
            ' first completes raises InvalidOperationException. Pass a distinct userState to keep
            ' calls overlapping.
            Me.fvGetIntCalAsync(sConnStr, Dtf, Dtt, sBrcod, Accod, Opt, usr, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Dtf and Dtt are plain strings, so no date parsing or formatting happens on this side.
        ''' Whatever text the caller supplies goes out unchanged, and a date that cannot be parsed
        ''' is not caught here.
        ''' </summary>
        Public Overloads Sub fvGetIntCalAsync(ByVal sConnStr As String, ByVal Dtf As String, ByVal Dtt As String, ByVal sBrcod As String, ByVal Accod As String, ByVal Opt As String, ByVal usr As String, ByVal pwd As String, ByVal userState As Object)
            ' The callback delegate is created on first use and reused for later calls on this
            ' instance.
            If (Me.fvGetIntCalOperationCompleted Is Nothing) Then
                ' AddressOf captures this instance, so the cached delegate sends every completion
                ' back to the proxy that started the call. Another proxy instance builds its own
                ' delegate.
                Me.fvGetIntCalOperationCompleted = AddressOf Me.OnfvGetIntCalOperationCompleted
            End If
            ' The completed event is raised through the synchronization context captured when this
            ' call starts. Started from a Windows Forms thread, the handler runs on that UI
            ' thread.
            Me.InvokeAsync("fvGetIntCal", New Object() {sConnStr, Dtf, Dtt, sBrcod, Accod, Opt, usr, pwd}, Me.fvGetIntCalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished fvGetIntCal request, whether it succeeded, faulted or was
        ''' cancelled, with the arg that InvokeAsync hands to the cached delegate.
        ''' </summary>
        Private Sub OnfvGetIntCalOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result is discarded. Any error from the call is
            ' dropped without being raised.
            If (Not (Me.fvGetIntCalCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs, so the cast
                ' holds. Error, Cancelled and UserState are passed on as they are.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' fvGetIntCalCompletedEvent is the backing field Visual Basic generates for the
                ' event, so the test above avoids building an args object when nothing is
                ' listening. The whole Results array is passed on, with the DataSet at index 0,
                ' rather than unpacked here.
                RaiseEvent fvGetIntCalCompleted(Me, New fvGetIntCalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In Literal Wrapped style the request's child elements take their names from the
        ''' parameters SC, FromDt, ToDt and Brcod. XML names are case-sensitive, so renaming a
        ''' parameter, even just changing its case, changes the element the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACSalesREG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACSalesREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            ' Blocks the calling thread until the reply arrives or the proxy's Timeout elapses. A
            ' timeout comes out of Invoke as a WebException, not as an empty result.
            Dim results() As Object = Me.Invoke("fvGetRptACSalesREG", New Object() {SC, FromDt, ToDt, Brcod})
            ' A reply holding something other than a DataSet makes CType throw
            ' InvalidCastException here rather than return Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The four report arguments go out in the same order as in fvGetRptACSalesREG, and the
        ''' DataSet comes back only through fvGetRptACSalesREGCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRptACSalesREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptACSalesREGAsync(SC, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is never sent to the server. It stays on the client and is handed back in the
        ''' event args, so a handler can match a report to the request that asked for it.
        ''' </summary>
        Public Overloads Sub fvGetRptACSalesREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            ' The test and the assignment are not locked. Two threads making their first call
            ' together may each build a delegate, and since both point at the same handler, either
            ' one serves.
            If (Me.fvGetRptACSalesREGOperationCompleted Is Nothing) Then
                Me.fvGetRptACSalesREGOperationCompleted = AddressOf Me.OnfvGetRptACSalesREGOperationCompleted
            End If
            ' The argument order here must match the synchronous fvGetRptACSalesREG, since both
            ' serialize against the same operation.
            Me.InvokeAsync("fvGetRptACSalesREG", New Object() {SC, FromDt, ToDt, Brcod}, Me.fvGetRptACSalesREGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of every fvGetRptACSalesREG call on this instance, whatever
        ''' userState it carried, so one handler serves all outstanding requests.
        ''' </summary>
        Private Sub OnfvGetRptACSalesREGOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptACSalesREGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still raises the event. The handler has to check
                ' Error and Cancelled before using the result, because the request may have
                ' produced no DataSet.
                RaiseEvent fvGetRptACSalesREGCompleted(Me, New fvGetRptACSalesREGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Xs, Code and Ts are passed in this order. Swapping two string arguments still compiles
        ''' and sends them under the wrong element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddDocuTrn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddDocuTrn(ByVal Xs As String, ByVal Code As String, ByVal Ts As String) As Boolean
            ' No check is made here on Xs, Code or Ts. An empty Code is sent as an empty element,
            ' and only the server's Boolean tells whether it was accepted.
            Dim results() As Object = Me.Invoke("fbAddDocuTrn", New Object() {Xs, Code, Ts})
            ' A missing or nil return element casts to False here. A failed store and an empty
            ' reply look the same to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Nothing is returned from this sub. The server's Boolean arrives in the
        ''' fbAddDocuTrnCompleted args.
        ''' </summary>
        Public Overloads Sub fbAddDocuTrnAsync(ByVal Xs As String, ByVal Code As String, ByVal Ts As String)
            Me.fbAddDocuTrnAsync(Xs, Code, Ts, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns before the request goes over the wire. Transport and server failures show up
        ''' later in the event's Error instead of being thrown from here.
        ''' </summary>
        Public Overloads Sub fbAddDocuTrnAsync(ByVal Xs As String, ByVal Code As String, ByVal Ts As String, ByVal userState As Object)
            If (Me.fbAddDocuTrnOperationCompleted Is Nothing) Then
                Me.fbAddDocuTrnOperationCompleted = AddressOf Me.OnfbAddDocuTrnOperationCompleted
            End If
            Me.InvokeAsync("fbAddDocuTrn", New Object() {Xs, Code, Ts}, Me.fbAddDocuTrnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The If tests the event's backing field when the call finishes, not when it starts. A
        ''' handler attached while the request is in flight therefore still receives this result.
        ''' </summary>
        Private Sub OnfbAddDocuTrnOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddDocuTrnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean stays boxed at index 0 of the Results array given to the event args.
                RaiseEvent fbAddDocuTrnCompleted(Me, New fbAddDocuTrnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Id goes between Code and Ts. The object array must follow the same order as the
        ''' signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddRentDocuTrn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddRentDocuTrn(ByVal Xs As String, ByVal Code As String, ByVal Id As Double, ByVal Ts As String) As Boolean
            ' Id is sent as a Double. Whole numbers above 2^53 lose precision: 9007199254740993
            ' goes out as 9007199254740992.
            Dim results() As Object = Me.Invoke("fbAddRentDocuTrn", New Object() {Xs, Code, Id, Ts})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload forwards Nothing as userState, so only one such call can be outstanding at
        ''' a time.
        ''' </summary>
        Public Overloads Sub fbAddRentDocuTrnAsync(ByVal Xs As String, ByVal Code As String, ByVal Id As Double, ByVal Ts As String)
            Me.fbAddRentDocuTrnAsync(Xs, Code, Id, Ts, Nothing)
        End Sub
        
        ''' <summary>
        ''' Id is boxed as a Double in the array below, so the precision limit noted on
        ''' fbAddRentDocuTrn applies to this async path as well.
        ''' </summary>
        Public Overloads Sub fbAddRentDocuTrnAsync(ByVal Xs As String, ByVal Code As String, ByVal Id As Double, ByVal Ts As String, ByVal userState As Object)
            If (Me.fbAddRentDocuTrnOperationCompleted Is Nothing) Then
                Me.fbAddRentDocuTrnOperationCompleted = AddressOf Me.OnfbAddRentDocuTrnOperationCompleted
            End If
            Me.InvokeAsync("fbAddRentDocuTrn", New Object() {Xs, Code, Id, Ts}, Me.fbAddRentDocuTrnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' When Error is Nothing and Cancelled is False, Results(0) holds the boxed Boolean from
        ''' the server. Otherwise the handler should not rely on it.
        ''' </summary>
        Private Sub OnfbAddRentDocuTrnOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddRentDocuTrnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only fbAddRentDocuTrnCompleted is raised here. Handlers on fbAddDocuTrnCompleted
                ' never receive these results.
                RaiseEvent fbAddRentDocuTrnCompleted(Me, New fbAddRentDocuTrnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetDocuTrn and fvGetRentDocuTrn take the same arguments but map to separate server
        ''' operations. Documents stored through fbAddRentDocuTrn are read back through
        ''' fvGetRentDocuTrn.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDocuTrn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDocuTrn(ByVal Code As String, ByVal TS As String) As System.Data.DataSet
            ' The second element is named TS here but Ts in fbAddDocuTrn. Each name belongs to its
            ' own operation's request, so the two spellings must not be made to agree.
            Dim results() As Object = Me.Invoke("fvGetDocuTrn", New Object() {Code, TS})
            ' The DataSet is rebuilt from the reply's XML, including its inline schema, so its
            ' tables and columns are whatever the server sent.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Only two strings are needed to start the read. The DataSet comes back through
        ''' fvGetDocuTrnCompleted.
        ''' </summary>
        Public Overloads Sub fvGetDocuTrnAsync(ByVal Code As String, ByVal TS As String)
            Me.fvGetDocuTrnAsync(Code, TS, Nothing)
        End Sub
        
        ''' <summary>
        ''' fvGetDocuTrn and fvGetRentDocuTrn take identical arguments, but each operation owns its
        ''' own delegate field and event, so their completions never cross.
        ''' </summary>
        Public Overloads Sub fvGetDocuTrnAsync(ByVal Code As String, ByVal TS As String, ByVal userState As Object)
            If (Me.fvGetDocuTrnOperationCompleted Is Nothing) Then
                Me.fvGetDocuTrnOperationCompleted = AddressOf Me.OnfvGetDocuTrnOperationCompleted
            End If
            Me.InvokeAsync("fvGetDocuTrn", New Object() {Code, TS}, Me.fvGetDocuTrnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The result is dropped entirely if no handler is attached when the call completes.
        ''' Nothing queues it for later delivery.
        ''' </summary>
        Private Sub OnfvGetDocuTrnOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetDocuTrnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDocuTrnCompleted(Me, New fvGetDocuTrnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Pointing this method at the fvGetDocuTrn action by mistake would still compile and
        ''' deserialize, since both return a DataSet for the same two arguments. Only the returned
        ''' data would reveal the slip.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRentDocuTrn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRentDocuTrn(ByVal Code As String, ByVal TS As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRentDocuTrn", New Object() {Code, TS})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts fvGetRentDocuTrn with no state object. The result arrives through
        ''' fvGetRentDocuTrnCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRentDocuTrnAsync(ByVal Code As String, ByVal TS As String)
            Me.fvGetRentDocuTrnAsync(Code, TS, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRentDocuTrnAsync(ByVal Code As String, ByVal TS As String, ByVal userState As Object)
            If (Me.fvGetRentDocuTrnOperationCompleted Is Nothing) Then
                Me.fvGetRentDocuTrnOperationCompleted = AddressOf Me.OnfvGetRentDocuTrnOperationCompleted
            End If
            Me.InvokeAsync("fvGetRentDocuTrn", New Object() {Code, TS}, Me.fvGetRentDocuTrnOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRentDocuTrnOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRentDocuTrnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers attached to fvGetDocuTrnCompleted do not fire for this operation.
                RaiseEvent fvGetRentDocuTrnCompleted(Me, New fvGetRentDocuTrnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' USR and PWD are uppercase here but usr and pwd on fvGetIntCal. Each spelling is an
        ''' element name in its own operation's request, so neither can be changed to match the
        ''' other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTbOPBCRDR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTbOPBCRDR(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal USR As String, ByVal PWD As String) As System.Data.DataSet
            ' The server receives Brcod's current value. The caller's variable is replaced only
            ' after Invoke returns, so if Invoke throws, Brcod keeps what the caller passed.
            Dim results() As Object = Me.Invoke("fvGetTbOPBCRDR", New Object() {sConnStr, FromDt, ToDt, Brcod, USR, PWD})
            ' Brcod is ByRef, so the server sends it back as results(1), after the DataSet in
            ' results(0). Whatever the caller passed is overwritten with the server's value, which
            ' may differ from what was sent.
            Brcod = CType(results(1),String)
            ' By this point the caller's Brcod has already been overwritten. If this cast throws,
            ' the caller keeps the new Brcod with no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Here Brcod is ByVal. The value the server returns is not written back to the caller. It
        ''' is only in the Results array given to the completed handler, at index 1.
        ''' </summary>
        Public Overloads Sub fvGetTbOPBCRDRAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal USR As String, ByVal PWD As String)
            Me.fvGetTbOPBCRDRAsync(sConnStr, FromDt, ToDt, Brcod, USR, PWD, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completed event args. Use it to tell which of
        ''' several pending calls finished.
        ''' </summary>
        Public Overloads Sub fvGetTbOPBCRDRAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            If (Me.fvGetTbOPBCRDROperationCompleted Is Nothing) Then
                Me.fvGetTbOPBCRDROperationCompleted = AddressOf Me.OnfvGetTbOPBCRDROperationCompleted
            End If
            ' Brcod is sent here but cannot be updated in the caller's variable.
            Me.InvokeAsync("fvGetTbOPBCRDR", New Object() {sConnStr, FromDt, ToDt, Brcod, USR, PWD}, Me.fvGetTbOPBCRDROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' On success, the Results handed to the event args has two entries: the DataSet, then the
        ''' Brcod string the server returned.
        ''' </summary>
        Private Sub OnfvGetTbOPBCRDROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTbOPBCRDRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTbOPBCRDRCompleted(Me, New fvGetTbOPBCRDRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same four arguments in the same order as fvGetRptACSalesREG and
        ''' fvGetRptACPURREG; only the action and operation name differ. A wrong name string would
        ''' therefore silently fetch a different report.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACSRETREG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACSRETREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRptACSRETREG", New Object() {SC, FromDt, ToDt, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState, as every short async overload in this class does.
        ''' </summary>
        Public Overloads Sub fvGetRptACSRETREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptACSRETREGAsync(SC, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet, Error, the Cancelled flag and this userState all reach the caller through
        ''' fvGetRptACSRETREGCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRptACSRETREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptACSRETREGOperationCompleted Is Nothing) Then
                Me.fvGetRptACSRETREGOperationCompleted = AddressOf Me.OnfvGetRptACSRETREGOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptACSRETREG", New Object() {SC, FromDt, ToDt, Brcod}, Me.fvGetRptACSRETREGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRptACSRETREGOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptACSRETREGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptACSRETREGCompleted(Me, New fvGetRptACSRETREGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' OPT is an Integer here, while Opt on fvGetIntCal is a String. With Option Strict Off, a
        ''' caller may pass a String for OPT: "7" converts to 7 before the call, and text that is
        ''' not a number throws InvalidCastException before anything is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptPDCINREG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptPDCINREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String) As System.Data.DataSet
            ' With five arguments of mixed type, each value's position in this array, not its
            ' type, decides which element it fills. OPT sits fourth, between ToDt and Brcod.
            Dim results() As Object = Me.Invoke("fvGetRptPDCINREG", New Object() {SC, FromDt, ToDt, OPT, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' With Option Strict Off, a Long such as 3000000000 passed for OPT compiles, but it throws
        ''' OverflowException at the call, before the request is queued.
        ''' </summary>
        Public Overloads Sub fvGetRptPDCINREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String)
            Me.fvGetRptPDCINREGAsync(SC, FromDt, ToDt, OPT, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRptPDCINREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptPDCINREGOperationCompleted Is Nothing) Then
                Me.fvGetRptPDCINREGOperationCompleted = AddressOf Me.OnfvGetRptPDCINREGOperationCompleted
            End If
            ' OPT is boxed as an Integer and serialized as xs:int.
            Me.InvokeAsync("fvGetRptPDCINREG", New Object() {SC, FromDt, ToDt, OPT, Brcod}, Me.fvGetRptPDCINREGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Shares nothing with the fvGetRptPDCOUTREG completion path, even though the two calls
        ''' take the same arguments. Each has its own delegate field and event.
        ''' </summary>
        Private Sub OnfvGetRptPDCINREGOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptPDCINREGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptPDCINREGCompleted(Me, New fvGetRptPDCINREGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Matches fvGetRptPDCINREG argument for argument, including the Integer OPT in fourth
        ''' place. Only the operation called differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptPDCOUTREG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptPDCOUTREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRptPDCOUTREG", New Object() {SC, FromDt, ToDt, OPT, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Mirrors fvGetRptPDCINREGAsync, so the Long-to-Integer overflow noted there applies to
        ''' OPT here too.
        ''' </summary>
        Public Overloads Sub fvGetRptPDCOUTREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String)
            Me.fvGetRptPDCOUTREGAsync(SC, FromDt, ToDt, OPT, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is checked for uniqueness across all pending calls on this proxy, not just
        ''' fvGetRptPDCOUTREG ones. The same object cannot tag two outstanding requests, even to
        ''' different operations.
        ''' </summary>
        Public Overloads Sub fvGetRptPDCOUTREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptPDCOUTREGOperationCompleted Is Nothing) Then
                Me.fvGetRptPDCOUTREGOperationCompleted = AddressOf Me.OnfvGetRptPDCOUTREGOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptPDCOUTREG", New Object() {SC, FromDt, ToDt, OPT, Brcod}, Me.fvGetRptPDCOUTREGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The DataSet at Results(0) is valid only when Error is Nothing and Cancelled is False.
        ''' </summary>
        Private Sub OnfvGetRptPDCOUTREGOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptPDCOUTREGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptPDCOUTREGCompleted(Me, New fvGetRptPDCOUTREGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This and the remaining report methods keep the SC, FromDt, ToDt, Brcod order. Adding a
        ''' parameter to one means updating its synchronous array, its async array and both async
        ''' overloads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACPURREG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACPURREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRptACPURREG", New Object() {SC, FromDt, ToDt, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRptACPURREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptACPURREGAsync(SC, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRptACPURREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptACPURREGOperationCompleted Is Nothing) Then
                Me.fvGetRptACPURREGOperationCompleted = AddressOf Me.OnfvGetRptACPURREGOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptACPURREG", New Object() {SC, FromDt, ToDt, Brcod}, Me.fvGetRptACPURREGOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Every fvGetRptACPURREG request on this instance, from either async overload, ends here.
        ''' </summary>
        Private Sub OnfvGetRptACPURREGOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptACPURREGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptACPURREGCompleted(Me, New fvGetRptACPURREGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The name fvGetRptCOLSTA appears three times: in the action URI and in the strings given
        ''' to Invoke and InvokeAsync. All three must change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptCOLSTA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptCOLSTA(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRptCOLSTA", New Object() {SC, FromDt, ToDt, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Like every report starter here, it takes no callback argument. Results are delivered
        ''' only to handlers of fvGetRptCOLSTACompleted.
        ''' </summary>
        Public Overloads Sub fvGetRptCOLSTAAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptCOLSTAAsync(SC, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetRptCOLSTAAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptCOLSTAOperationCompleted Is Nothing) Then
                Me.fvGetRptCOLSTAOperationCompleted = AddressOf Me.OnfvGetRptCOLSTAOperationCompleted
            End If
            Me.InvokeAsync("fvGetRptCOLSTA", New Object() {SC, FromDt, ToDt, Brcod}, Me.fvGetRptCOLSTAOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRptCOLSTAOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptCOLSTACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the raw Results array, so index 0 is the DataSet exactly as
                ' the synchronous method would have returned it.
                RaiseEvent fvGetRptCOLSTACompleted(Me, New fvGetRptCOLSTACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same four-argument shape as the other report calls. The server's DataSet is the
        ''' only value returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACPRETREG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACPRETREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            ' Blocks like every synchronous method here. Calling it from a UI thread freezes the
            ' UI until the reply arrives or the timeout elapses.
            Dim results() As Object = Me.Invoke("fvGetRptACPRETREG", New Object() {SC, FromDt, ToDt, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts fvGetRptACPRETREG and returns at once. The DataSet arrives only in the completed
        ''' event.
        ''' </summary>
        Public Overloads Sub fvGetRptACPRETREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetRptACPRETREGAsync(SC, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' A userState that still tags a pending request makes InvokeAsync throw right away, before
        ''' the delegate below is ever used.
        ''' </summary>
        Public Overloads Sub fvGetRptACPRETREGAsync(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetRptACPRETREGOperationCompleted Is Nothing) Then
                Me.fvGetRptACPRETREGOperationCompleted = AddressOf Me.OnfvGetRptACPRETREGOperationCompleted
            End If
            ' Completion goes through OnfvGetRptACPRETREGOperationCompleted, created once and
            ' cached like the other operations.
            Me.InvokeAsync("fvGetRptACPRETREG", New Object() {SC, FromDt, ToDt, Brcod}, Me.fvGetRptACPRETREGOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
