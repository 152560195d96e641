' Sends report and ledger queries to a remote SOAP web service and returns each answer as a
' DataSet, as part of the DBService client proxy. Most operations come in three parts. A blocking
' function calls Invoke and unpacks the returned object array. A short Async overload forwards
' with a Nothing userState. A full Async overload creates a shared completion callback on first
' use and calls InvokeAsync. When a request finishes, the private On...OperationCompleted handler
' casts its argument to InvokeCompletedEventArgs and raises the matching Completed event, but only
' if a handler is attached. Five operations take Brcod ByRef in their blocking form, and the
' server's value replaces the caller's value on return.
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
        Public Overloads Sub GetRPTEXTRACTAsync(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The callback delegate is built only on the first asynchronous call of this
            ' operation. It is then kept in the field and reused for every later call, so repeated
            ' calls do not create a new delegate each time.
            If (Me.GetRPTEXTRACTOperationCompleted Is Nothing) Then
                Me.GetRPTEXTRACTOperationCompleted = AddressOf Me.OnGetRPTEXTRACTOperationCompleted
            End If
            ' InvokeAsync returns at once. The array order must match the parameter order of the
            ' service method. userState is passed unchanged to the completion handler, so a caller
            ' can tell overlapping requests apart or cancel one through CancelAsync with the same
            ' object.
            Me.InvokeAsync("GetRPTEXTRACT", New Object() {C, WUSR, Wpwd}, Me.GetRPTEXTRACTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous request ends. The base class posts it through the
        ''' synchronization context that was current when InvokeAsync was called, so handlers run on
        ''' that context rather than on a network thread.
        ''' </summary>
        Private Sub OnGetRPTEXTRACTOperationCompleted(ByVal arg As Object)
            ' GetRPTEXTRACTCompletedEvent is the hidden backing field that Visual Basic generates
            ' for the GetRPTEXTRACTCompleted event. Testing it skips building event arguments when
            ' nobody listens, because RaiseEvent would do nothing in that case anyway.
            If (Not (Me.GetRPTEXTRACTCompletedEvent) Is Nothing) Then
                ' The argument is typed Object because the callback signature is fixed by the
                ' library. The base class passes InvokeCompletedEventArgs here, which is why this
                ' narrowing cast is expected to hold.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across as they are. A failed
                ' or cancelled request still raises the event, so handlers should check Error and
                ' Cancelled before using the results.
                RaiseEvent GetRPTEXTRACTCompleted(Me, New GetRPTEXTRACTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMINMAXACCOD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMINMAXACCOD(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Invoke blocks until the reply arrives, and it throws on a SOAP fault or a transport
            ' error, so nothing is returned in that case. The name string must equal this
            ' function's own name, because the base class looks up the SOAP attribute and
            ' parameter metadata of the method by that name.
            Dim results() As Object = Me.Invoke("GetMINMAXACCOD", New Object() {C, WUSR, Wpwd})
            ' The reply array puts the return value first. With no ByRef parameters it has one
            ' element, the DataSet. A null element yields Nothing, and any other type makes CType
            ' throw InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMINMAXACCODAsync(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String)
            ' Forwards with Nothing as userState, so the completion event carries no caller token
            ' and this request cannot be singled out by CancelAsync.
            Me.GetMINMAXACCODAsync(C, WUSR, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMINMAXACCODAsync(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Same one-time creation of the callback as the other operations. The field is
            ' specific to GetMINMAXACCOD, so its completions never reach another operation's
            ' handler.
            If (Me.GetMINMAXACCODOperationCompleted Is Nothing) Then
                Me.GetMINMAXACCODOperationCompleted = AddressOf Me.OnGetMINMAXACCODOperationCompleted
            End If
            ' The arguments are sent in the same order and under the same element names as in the
            ' blocking GetMINMAXACCOD. With Wrapped literal style, each parameter name becomes an
            ' XML element name in the request.
            Me.InvokeAsync("GetMINMAXACCOD", New Object() {C, WUSR, Wpwd}, Me.GetMINMAXACCODOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMINMAXACCODOperationCompleted(ByVal arg As Object)
            ' Without an attached handler the completed result is dropped here, so callers of the
            ' Async form must subscribe to GetMINMAXACCODCompleted before starting the call.
            If (Not (Me.GetMINMAXACCODCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMINMAXACCODCompleted(Me, New GetMINMAXACCODCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMINMAXGRCOD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMINMAXGRCOD(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The request has the same shape as GetMINMAXACCOD: three strings and no ByRef values.
            ' Only the operation name and SOAP action differ, so the server decides which method
            ' runs purely from that name.
            Dim results() As Object = Me.Invoke("GetMINMAXGRCOD", New Object() {C, WUSR, Wpwd})
            ' A single-element reply, so index 0 is the whole result.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMINMAXGRCODAsync(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String)
            ' Passes Nothing for userState, so the completion cannot be matched to a particular
            ' call through a state object.
            Me.GetMINMAXGRCODAsync(C, WUSR, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMINMAXGRCODAsync(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.GetMINMAXGRCODOperationCompleted Is Nothing) Then
                Me.GetMINMAXGRCODOperationCompleted = AddressOf Me.OnGetMINMAXGRCODOperationCompleted
            End If
            ' Uses its own callback field, so completions are routed to GetMINMAXGRCODCompleted
            ' and not to the similar GetMINMAXACCOD event.
            Me.InvokeAsync("GetMINMAXGRCOD", New Object() {C, WUSR, Wpwd}, Me.GetMINMAXGRCODOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMINMAXGRCODOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMINMAXGRCODCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMINMAXGRCODCompleted(Me, New GetMINMAXGRCODCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetEXTRACT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetEXTRACT(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal Opb As String, ByVal Opt As String) As System.Data.DataSet
            ' The nine values go in the order of this function's parameters. Brcod is sent with
            ' its current value and can come back changed, because a ByRef parameter is serialized
            ' in both the request and the response.
            Dim results() As Object = Me.Invoke("fvGetEXTRACT", New Object() {C, FromDt, ToDt, Brcod, Cf, Ct, sort, Opb, Opt})
            ' Out values follow the return value, so the reply has two elements. For example,
            ' results(0) holds the DataSet and results(1) the server's Brcod, which is written
            ' back to the caller's variable before the DataSet is returned. If the server sends
            ' nothing for it, the caller's Brcod becomes Nothing.
            Brcod = CType(results(1),String)
            ' The DataSet is read only after Brcod is updated. An invalid cast here would still
            ' leave the new Brcod in place.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetEXTRACTAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal Opb As String, ByVal Opt As String)
            ' The Async forms take Brcod ByVal, so the caller's variable is never updated. The
            ' server's value is found only in the completion results, at index 1.
            Me.fvGetEXTRACTAsync(C, FromDt, ToDt, Brcod, Cf, Ct, sort, Opb, Opt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetEXTRACTAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal Opb As String, ByVal Opt As String, ByVal userState As Object)
            If (Me.fvGetEXTRACTOperationCompleted Is Nothing) Then
                Me.fvGetEXTRACTOperationCompleted = AddressOf Me.OnfvGetEXTRACTOperationCompleted
            End If
            ' The same nine values, in the same order as the blocking call, so both forms send
            ' identical requests.
            Me.InvokeAsync("fvGetEXTRACT", New Object() {C, FromDt, ToDt, Brcod, Cf, Ct, sort, Opb, Opt}, Me.fvGetEXTRACTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetEXTRACTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetEXTRACTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' fvGetEXTRACTCompletedEventArgs receives the whole Results array, which includes
                ' the returned Brcod as well as the DataSet.
                RaiseEvent fvGetEXTRACTCompleted(Me, New fvGetEXTRACTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSdOut", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSdOut(ByVal C As String, ByVal Cum As Integer, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String) As System.Data.DataSet
            ' Cum is an Integer and is boxed into the object array. Brcod is the fifth argument
            ' here, not the fourth as in fvGetEXTRACT, because Cum comes second.
            Dim results() As Object = Me.Invoke("fvGetSdOut", New Object() {C, Cum, FromDt, ToDt, Brcod, Cf, Ct, sort})
            ' Index 1 is still Brcod even though Brcod is the fifth argument, because the reply
            ' holds only the return value and the ByRef parameters, never the ByVal ones.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSdOutAsync(ByVal C As String, ByVal Cum As Integer, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String)
            ' Forwards all eight request values with a Nothing userState. Brcod is passed by
            ' value, so its server-side change is not written back.
            Me.fvGetSdOutAsync(C, Cum, FromDt, ToDt, Brcod, Cf, Ct, sort, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSdOutAsync(ByVal C As String, ByVal Cum As Integer, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal userState As Object)
            If (Me.fvGetSdOutOperationCompleted Is Nothing) Then
                Me.fvGetSdOutOperationCompleted = AddressOf Me.OnfvGetSdOutOperationCompleted
            End If
            ' The boxed Cum travels in the array the same way as in the blocking form. A caller
            ' that reorders these values must also change the method signature, or the server
            ' receives misplaced values.
            Me.InvokeAsync("fvGetSdOut", New Object() {C, Cum, FromDt, ToDt, Brcod, Cf, Ct, sort}, Me.fvGetSdOutOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSdOutOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSdOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSdOutCompleted(Me, New fvGetSdOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLEDGERCRY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLEDGERCRY(ByVal sConnStr As String, ByVal Wname As String, ByVal pwd As String) As System.Data.DataSet
            ' The parameter names here differ from the other operations. With Wrapped literal SOAP
            ' they become the request's element names, so renaming sConnStr, Wname or pwd changes
            ' what the server receives.
            Dim results() As Object = Me.Invoke("fvGetLEDGERCRY", New Object() {sConnStr, Wname, pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLEDGERCRYAsync(ByVal sConnStr As String, ByVal Wname As String, ByVal pwd As String)
            ' Starts the request with no userState, so only the event subscription connects the
            ' caller to the result.
            Me.fvGetLEDGERCRYAsync(sConnStr, Wname, pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLEDGERCRYAsync(ByVal sConnStr As String, ByVal Wname As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.fvGetLEDGERCRYOperationCompleted Is Nothing) Then
                Me.fvGetLEDGERCRYOperationCompleted = AddressOf Me.OnfvGetLEDGERCRYOperationCompleted
            End If
            ' Three string arguments and no ByRef values, so the completion results hold just the
            ' DataSet.
            Me.InvokeAsync("fvGetLEDGERCRY", New Object() {sConnStr, Wname, pwd}, Me.fvGetLEDGERCRYOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLEDGERCRYOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLEDGERCRYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLEDGERCRYCompleted(Me, New fvGetLEDGERCRYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBRS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBRS(ByVal sConnStr As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Ct As String) As System.Data.DataSet
            ' Four arguments, with Brcod third and sent as in/out. The reply array again places
            ' the DataSet at index 0 and Brcod at index 1.
            Dim results() As Object = Me.Invoke("GetBRS", New Object() {sConnStr, ToDt, Brcod, Ct})
            ' Overwrites the caller's Brcod with the server's value. A caller that needs its
            ' original value must keep its own copy before calling.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBRSAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Ct As String)
            ' Brcod is a plain value here, so the server's change is not written back to the
            ' caller's variable.
            Me.GetBRSAsync(sConnStr, ToDt, Brcod, Ct, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBRSAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Ct As String, ByVal userState As Object)
            If (Me.GetBRSOperationCompleted Is Nothing) Then
                Me.GetBRSOperationCompleted = AddressOf Me.OnGetBRSOperationCompleted
            End If
            ' The order sConnStr, ToDt, Brcod, Ct must match the blocking GetBRS, since both calls
            ' go to the same server method.
            Me.InvokeAsync("GetBRS", New Object() {sConnStr, ToDt, Brcod, Ct}, Me.GetBRSOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBRSOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBRSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBRSCompleted(Me, New GetBRSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUncleared", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUncleared(ByVal sConnStr As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Ct As String) As System.Data.DataSet
            ' Same argument list and reply layout as GetBRS. Only the operation name decides which
            ' server method handles the request.
            Dim results() As Object = Me.Invoke("GetUncleared", New Object() {sConnStr, ToDt, Brcod, Ct})
            ' As in GetBRS, the caller's Brcod is replaced by the value at index 1 of the reply.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnclearedAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Ct As String)
            Me.GetUnclearedAsync(sConnStr, ToDt, Brcod, Ct, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnclearedAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Ct As String, ByVal userState As Object)
            If (Me.GetUnclearedOperationCompleted Is Nothing) Then
                Me.GetUnclearedOperationCompleted = AddressOf Me.OnGetUnclearedOperationCompleted
            End If
            ' Has its own callback field and event, so GetUncleared completions never raise
            ' GetBRSCompleted, even though both requests look the same.
            Me.InvokeAsync("GetUncleared", New Object() {sConnStr, ToDt, Brcod, Ct}, Me.GetUnclearedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnclearedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnclearedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUnclearedCompleted(Me, New GetUnclearedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUnclearedChdtwise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnclearedChdtwise(ByVal sConnStr As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Ct As String, ByVal Chdt As String) As System.Data.DataSet
            ' Chdt is added as a fifth value after Ct. Because it is ByVal it does not appear in
            ' the reply, so Brcod remains at index 1.
            Dim results() As Object = Me.Invoke("GetUnclearedChdtwise", New Object() {sConnStr, ToDt, Brcod, Ct, Chdt})
            ' Same write-back of Brcod as GetUncleared. A Nothing in the reply clears the caller's
            ' value.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnclearedChdtwiseAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Ct As String, ByVal Chdt As String)
            Me.GetUnclearedChdtwiseAsync(sConnStr, ToDt, Brcod, Ct, Chdt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnclearedChdtwiseAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Ct As String, ByVal Chdt As String, ByVal userState As Object)
            If (Me.GetUnclearedChdtwiseOperationCompleted Is Nothing) Then
                Me.GetUnclearedChdtwiseOperationCompleted = AddressOf Me.OnGetUnclearedChdtwiseOperationCompleted
            End If
            ' Sends all five values, Chdt included, in the same order as the blocking call.
            Me.InvokeAsync("GetUnclearedChdtwise", New Object() {sConnStr, ToDt, Brcod, Ct, Chdt}, Me.GetUnclearedChdtwiseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnclearedChdtwiseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnclearedChdtwiseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUnclearedChdtwiseCompleted(Me, New GetUnclearedChdtwiseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPDCSET", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPDCSET(ByVal sC As String, ByVal COD As String) As System.Data.DataSet
            ' Sends only two strings, named sC and COD in the request. There are no ByRef
            ' parameters, so nothing is written back.
            Dim results() As Object = Me.Invoke("GetPDCSET", New Object() {sC, COD})
            ' A one-element reply. A Nothing DataSet from the server is returned to the caller as
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPDCSETAsync(ByVal sC As String, ByVal COD As String)
            Me.GetPDCSETAsync(sC, COD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPDCSETAsync(ByVal sC As String, ByVal COD As String, ByVal userState As Object)
            If (Me.GetPDCSETOperationCompleted Is Nothing) Then
                Me.GetPDCSETOperationCompleted = AddressOf Me.OnGetPDCSETOperationCompleted
            End If
            ' The two values are sent in the same order as the blocking GetPDCSET.
            Me.InvokeAsync("GetPDCSET", New Object() {sC, COD}, Me.GetPDCSETOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPDCSETOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPDCSETCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPDCSETCompleted(Me, New GetPDCSETCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Rpt_BranchBal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Rpt_BranchBal(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Unit is an Integer and is boxed into the array. The order is the connection string,
            ' Unit, Dtf, ToDt, Wusr and Wpwd, matching the parameter list.
            Dim results() As Object = Me.Invoke("Rpt_BranchBal", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Rpt_BranchBalAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards all six values unchanged, with Nothing as userState.
            Me.Rpt_BranchBalAsync(sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Rpt_BranchBalAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.Rpt_BranchBalOperationCompleted Is Nothing) Then
                Me.Rpt_BranchBalOperationCompleted = AddressOf Me.OnRpt_BranchBalOperationCompleted
            End If
            ' No ByRef values, so the completion results hold just the DataSet at index 0.
            Me.InvokeAsync("Rpt_BranchBal", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd}, Me.Rpt_BranchBalOperationCompleted, userState)
        End Sub
        
        Private Sub OnRpt_BranchBalOperationCompleted(ByVal arg As Object)
            If (Not (Me.Rpt_BranchBalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Rpt_BranchBalCompleted(Me, New Rpt_BranchBalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Rpt_BranchLEDBal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Rpt_BranchLEDBal(ByVal sConnStr As String, ByVal Code As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Same position layout as Rpt_BranchBal, except that the second value is the string
            ' Code instead of the Integer Unit. It is sent under the element name Code, so the two
            ' operations are not interchangeable.
            Dim results() As Object = Me.Invoke("Rpt_BranchLEDBal", New Object() {sConnStr, Code, Dtf, ToDt, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Rpt_BranchLEDBalAsync(ByVal sConnStr As String, ByVal Code As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.Rpt_BranchLEDBalAsync(sConnStr, Code, Dtf, ToDt, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Rpt_BranchLEDBalAsync(ByVal sConnStr As String, ByVal Code As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.Rpt_BranchLEDBalOperationCompleted Is Nothing) Then
                Me.Rpt_BranchLEDBalOperationCompleted = AddressOf Me.OnRpt_BranchLEDBalOperationCompleted
            End If
            ' Sends Code as a string, in the same position as the blocking call.
            Me.InvokeAsync("Rpt_BranchLEDBal", New Object() {sConnStr, Code, Dtf, ToDt, Wusr, Wpwd}, Me.Rpt_BranchLEDBalOperationCompleted, userState)
        End Sub
        
        Private Sub OnRpt_BranchLEDBalOperationCompleted(ByVal arg As Object)
            If (Not (Me.Rpt_BranchLEDBalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Rpt_BranchLEDBalCompleted(Me, New Rpt_BranchLEDBalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Rpt_BunitBal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Rpt_BunitBal(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Same parameter names, types and order as Rpt_BranchBal. Only the operation name
            ' differs, so the server method is chosen by that name alone.
            Dim results() As Object = Me.Invoke("Rpt_BunitBal", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Rpt_BunitBalAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.Rpt_BunitBalAsync(sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Rpt_BunitBalAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.Rpt_BunitBalOperationCompleted Is Nothing) Then
                Me.Rpt_BunitBalOperationCompleted = AddressOf Me.OnRpt_BunitBalOperationCompleted
            End If
            ' The boxed Unit and the other values follow the blocking call's order, so both forms
            ' send the same request body.
            Me.InvokeAsync("Rpt_BunitBal", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd}, Me.Rpt_BunitBalOperationCompleted, userState)
        End Sub
        
        Private Sub OnRpt_BunitBalOperationCompleted(ByVal arg As Object)
            If (Not (Me.Rpt_BunitBalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Rpt_BunitBalCompleted with the full results array, including on failure
                ' or cancellation. Handlers decide from Error and Cancelled whether the DataSet
                ' can be used.
                RaiseEvent Rpt_BunitBalCompleted(Me, New Rpt_BunitBalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
