' Client-side SOAP proxy calls that fetch report and voucher data from a remote web service as
' ADO.NET DataSets. Most operations come in three forms: a blocking function that calls Invoke and
' unpacks the returned object array, an async overload that forwards Nothing as userState, and an
' async overload that builds a cached completion callback once, starts InvokeAsync, and later
' routes the outcome through a private handler that raises the matching Completed event. The
' voucher lookups that take RsDet by reference read a second DataSet back from the response.
' Option Strict Off permits implicit narrowing and late binding, while Option Explicit On still
' requires every variable to be declared.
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
        Public Overloads Sub fvGetRPTMPvVouZENNOMEXAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The completion delegate is created on the first async call only and kept in the
            ' field, so every later call of this operation reuses the same callback object instead
            ' of allocating a new one.
            If (Me.fvGetRPTMPvVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetRPTMPvVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetRPTMPvVouZENNOMEXOperationCompleted
            End If
            ' Values are serialized in array order against the operation's declared parameters, so
            ' their order and count must match the service method; this call sends five values
            ' with no Tc entry. InvokeAsync returns at once and the response reaches the cached
            ' callback later, together with userState.
            Me.InvokeAsync("fvGetRPTMPvVouZENNOMEX", New Object() {sCons, DVn, Vtyp, Usr, Pwd}, Me.fvGetRPTMPvVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished async call, whether it succeeded, failed or was cancelled; the
        ''' runtime posts it through the synchronization context captured when the call started, so
        ''' on a UI thread subscribers run on that thread.
        ''' </summary>
        Private Sub OnfvGetRPTMPvVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' fvGetRPTMPvVouZENNOMEXCompletedEvent is the hidden backing delegate Visual Basic
            ' creates for the event; it is Nothing while no handler is attached, and then the
            ' outcome is dropped without building event args.
            If (Not (Me.fvGetRPTMPvVouZENNOMEXCompletedEvent) Is Nothing) Then
                ' The delegate signature types the argument as Object, but the runtime passes
                ' InvokeCompletedEventArgs, whose Results array holds the return value first and
                ' any ByRef outputs after it, and whose Error carries a failure instead of
                ' throwing it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged, so a handler
                ' can match the completion to its call through UserState.
                RaiseEvent fvGetRPTMPvVouZENNOMEXCompleted(Me, New fvGetRPTMPvVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTRctVouadj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTRctVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Invoke blocks until the response arrives and throws on a SOAP fault or transport
            ' failure rather than returning; the six values become the wrapped request elements in
            ' this order, with the user name and password sent as ordinary parameters.
            Dim results() As Object = Me.Invoke("fvGetRPTRctVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd})
            ' Index 0 of the returned array is the service's return value; with no ByRef
            ' parameters nothing else is read. A null element in the response makes CType yield
            ' Nothing, so callers must allow for a missing DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTRctVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String)
            ' Passing Nothing as userState means the Completed handler cannot tell apart
            ' overlapping calls started through this overload.
            Me.fvGetRPTRctVouadjAsync(sCons, DVn, Vtyp, Tc, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTRctVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' Lazy creation keeps one callback per operation for the lifetime of the proxy
            ' instance.
            If (Me.fvGetRPTRctVouadjOperationCompleted Is Nothing) Then
                Me.fvGetRPTRctVouadjOperationCompleted = AddressOf Me.OnfvGetRPTRctVouadjOperationCompleted
            End If
            ' The array order must stay the same as in fvGetRPTRctVouadj, because InvokeAsync
            ' serializes against the same operation metadata as Invoke; Tc goes fourth.
            Me.InvokeAsync("fvGetRPTRctVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd}, Me.fvGetRPTRctVouadjOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished receipt-adjustment call and forwards it to the
        ''' fvGetRPTRctVouadjCompleted subscribers.
        ''' </summary>
        Private Sub OnfvGetRPTRctVouadjOperationCompleted(ByVal arg As Object)
            ' Nothing here means no handler is attached, so the result is discarded silently.
            If (Not (Me.fvGetRPTRctVouadjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On failure Error is set and the results are not meaningful, so handlers should
                ' check Error and Cancelled before reading the DataSet.
                RaiseEvent fvGetRPTRctVouadjCompleted(Me, New fvGetRPTRctVouadjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTPDCINVouadj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTPDCINVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Same six-value request layout as fvGetRPTRctVouadj; only the operation name differs,
            ' so the service decides which report rows come back.
            Dim results() As Object = Me.Invoke("fvGetRPTPDCINVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd})
            ' The DataSet returned in slot 0 is the whole result; an empty report arrives as
            ' whatever the service sends, possibly Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPDCINVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String)
            ' Overlapping calls from this overload all carry Nothing as userState and are
            ' indistinguishable in the handler.
            Me.fvGetRPTPDCINVouadjAsync(sCons, DVn, Vtyp, Tc, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPDCINVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The cached delegate points at OnfvGetRPTPDCINVouadjOperationCompleted, so
            ' completions of this operation never reach another operation's event.
            If (Me.fvGetRPTPDCINVouadjOperationCompleted Is Nothing) Then
                Me.fvGetRPTPDCINVouadjOperationCompleted = AddressOf Me.OnfvGetRPTPDCINVouadjOperationCompleted
            End If
            ' Start-and-return call; the answer arrives through the callback with userState
            ' attached.
            Me.InvokeAsync("fvGetRPTPDCINVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd}, Me.fvGetRPTPDCINVouadjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTPDCINVouadjOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completed result is dropped.
            If (Not (Me.fvGetRPTPDCINVouadjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific args wrap the same four values the runtime supplied.
                RaiseEvent fvGetRPTPDCINVouadjCompleted(Me, New fvGetRPTPDCINVouadjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTPDCOUTVouadj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTPDCOUTVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Blocking call with the shared report parameter order: connection value, voucher
            ' number as Double, voucher type, Tc, user and password.
            Dim results() As Object = Me.Invoke("fvGetRPTPDCOUTVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd})
            ' Slot 0 holds the returned DataSet; there is no second slot to read because no
            ' argument is ByRef.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPDCOUTVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String)
            ' Defaults userState to Nothing and delegates to the full async overload.
            Me.fvGetRPTPDCOUTVouadjAsync(sCons, DVn, Vtyp, Tc, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPDCOUTVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' Same lazy, once-per-instance callback creation as the other operations.
            If (Me.fvGetRPTPDCOUTVouadjOperationCompleted Is Nothing) Then
                Me.fvGetRPTPDCOUTVouadjOperationCompleted = AddressOf Me.OnfvGetRPTPDCOUTVouadjOperationCompleted
            End If
            ' Must list the values in the same order as fvGetRPTPDCOUTVouadj for the service to
            ' bind them to the right parameters.
            Me.InvokeAsync("fvGetRPTPDCOUTVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd}, Me.fvGetRPTPDCOUTVouadjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTPDCOUTVouadjOperationCompleted(ByVal arg As Object)
            ' The backing delegate of fvGetRPTPDCOUTVouadjCompleted is Nothing until a handler is
            ' added.
            If (Not (Me.fvGetRPTPDCOUTVouadjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raised args carry Error rather than an exception, so a failed call never
                ' throws on this path.
                RaiseEvent fvGetRPTPDCOUTVouadjCompleted(Me, New fvGetRPTPDCOUTVouadjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTODRVouadj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTODRVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Sends the request and waits; faults surface as exceptions from Invoke.
            Dim results() As Object = Me.Invoke("fvGetRPTODRVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd})
            ' A DVn value such as 105 travels as a double, so the service receives 105.0 as the
            ' voucher number.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTODRVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String)
            ' Convenience overload without userState.
            Me.fvGetRPTODRVouadjAsync(sCons, DVn, Vtyp, Tc, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTODRVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' The callback field is filled on the first call only.
            If (Me.fvGetRPTODRVouadjOperationCompleted Is Nothing) Then
                Me.fvGetRPTODRVouadjOperationCompleted = AddressOf Me.OnfvGetRPTODRVouadjOperationCompleted
            End If
            ' Tc goes fourth here as in the blocking version.
            Me.InvokeAsync("fvGetRPTODRVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd}, Me.fvGetRPTODRVouadjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTODRVouadjOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached.
            If (Not (Me.fvGetRPTODRVouadjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the proxy as sender and the wrapped outcome as args.
                RaiseEvent fvGetRPTODRVouadjCompleted(Me, New fvGetRPTODRVouadjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTOCRVouadj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTOCRVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Same request layout as the other adjustment reports; the operation name alone
            ' selects the server method.
            Dim results() As Object = Me.Invoke("fvGetRPTOCRVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd})
            ' Only slot 0 is read from the results.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTOCRVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards Nothing as userState.
            Me.fvGetRPTOCRVouadjAsync(sCons, DVn, Vtyp, Tc, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTOCRVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' Reuses the cached callback on every call after the first.
            If (Me.fvGetRPTOCRVouadjOperationCompleted Is Nothing) Then
                Me.fvGetRPTOCRVouadjOperationCompleted = AddressOf Me.OnfvGetRPTOCRVouadjOperationCompleted
            End If
            ' The array order mirrors fvGetRPTOCRVouadj so both forms bind the same parameters.
            Me.InvokeAsync("fvGetRPTOCRVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd}, Me.fvGetRPTOCRVouadjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTOCRVouadjOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is ignored.
            If (Not (Me.fvGetRPTOCRVouadjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the runtime's results for fvGetRPTOCRVouadjCompleted subscribers.
                RaiseEvent fvGetRPTOCRVouadjCompleted(Me, New fvGetRPTOCRVouadjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTPayVouadj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTPayVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Blocking payment-adjustment report call with the six-value layout.
            Dim results() As Object = Me.Invoke("fvGetRPTPayVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd})
            ' Returns the DataSet from slot 0, or Nothing if the response held none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPayVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String)
            ' Overlapping calls made through this overload share Nothing as userState.
            Me.fvGetRPTPayVouadjAsync(sCons, DVn, Vtyp, Tc, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTPayVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' Callback is created once and then kept for this operation.
            If (Me.fvGetRPTPayVouadjOperationCompleted Is Nothing) Then
                Me.fvGetRPTPayVouadjOperationCompleted = AddressOf Me.OnfvGetRPTPayVouadjOperationCompleted
            End If
            ' Non-blocking start; the outcome comes back through
            ' OnfvGetRPTPayVouadjOperationCompleted.
            Me.InvokeAsync("fvGetRPTPayVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd}, Me.fvGetRPTPayVouadjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTPayVouadjOperationCompleted(ByVal arg As Object)
            ' Nothing here means no handler is attached to fvGetRPTPayVouadjCompleted.
            If (Not (Me.fvGetRPTPayVouadjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through so handlers can detect failure and
                ' match calls.
                RaiseEvent fvGetRPTPayVouadjCompleted(Me, New fvGetRPTPayVouadjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRPTMPayVouadj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRPTMPayVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Uses the same six-value layout as fvGetRPTPayVouadj under a different operation
            ' name.
            Dim results() As Object = Me.Invoke("fvGetRPTMPayVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd})
            ' Slot 0 is the only output of this operation.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTMPayVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String)
            ' Forwards to the full overload with Nothing as userState.
            Me.fvGetRPTMPayVouadjAsync(sCons, DVn, Vtyp, Tc, Usr, Pwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetRPTMPayVouadjAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            ' Once set, the field keeps pointing at OnfvGetRPTMPayVouadjOperationCompleted.
            If (Me.fvGetRPTMPayVouadjOperationCompleted Is Nothing) Then
                Me.fvGetRPTMPayVouadjOperationCompleted = AddressOf Me.OnfvGetRPTMPayVouadjOperationCompleted
            End If
            ' Value order must match the blocking call.
            Me.InvokeAsync("fvGetRPTMPayVouadj", New Object() {sCons, DVn, Vtyp, Tc, Usr, Pwd}, Me.fvGetRPTMPayVouadjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRPTMPayVouadjOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when no handler is attached.
            If (Not (Me.fvGetRPTMPayVouadjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetRPTMPayVouadjCompleted with the wrapped outcome.
                RaiseEvent fvGetRPTMPayVouadjCompleted(Me, New fvGetRPTMPayVouadjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMPayVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMPayVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' RsDet goes to the service as input and also returns as an output; the request
            ' carries four values in parameter order, with Comp last.
            Dim results() As Object = Me.Invoke("fvGetMPayVou", New Object() {sCons, DVn, RsDet, Comp})
            ' The ByRef output sits at index 1, after the return value; a response holding sets A
            ' then B leaves RsDet = B and the function returns A. The caller's original RsDet
            ' reference is replaced, not filled in.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Slot 0 is the function's own return value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMPayVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            ' RsDet is ByVal in the async forms, so the DataSet returned by the service does not
            ' flow back through this argument; it comes back in the completed event's results.
            Me.fvGetMPayVouAsync(sCons, DVn, RsDet, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMPayVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Lazy creation of the shared callback for this lookup.
            If (Me.fvGetMPayVouOperationCompleted Is Nothing) Then
                Me.fvGetMPayVouOperationCompleted = AddressOf Me.OnfvGetMPayVouOperationCompleted
            End If
            ' RsDet is still sent as input, in the third position, exactly as in the blocking
            ' call.
            Me.InvokeAsync("fvGetMPayVou", New Object() {sCons, DVn, RsDet, Comp}, Me.fvGetMPayVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of the async payment-voucher lookup.
        ''' </summary>
        Private Sub OnfvGetMPayVouOperationCompleted(ByVal arg As Object)
            ' No subscribers means both returned DataSets are discarded.
            If (Not (Me.fvGetMPayVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results here holds two entries, the return value and the returned RsDet, and
                ' both are handed to the args unchanged.
                RaiseEvent fvGetMPayVouCompleted(Me, New fvGetMPayVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMPDCOUT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMPDCOUT(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Same four-value layout as fvGetMPayVou: connection value, voucher number, detail
            ' DataSet by reference, then Comp.
            Dim results() As Object = Me.Invoke("fvGetMPDCOUT", New Object() {sCons, DVn, RsDet, Comp})
            ' Overwrites the caller's RsDet with the second DataSet from the response.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Returns the first DataSet from the response.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMPDCOUTAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            ' Nothing becomes the userState for this call.
            Me.fvGetMPDCOUTAsync(sCons, DVn, RsDet, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMPDCOUTAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Callback is built once per proxy instance.
            If (Me.fvGetMPDCOUTOperationCompleted Is Nothing) Then
                Me.fvGetMPDCOUTOperationCompleted = AddressOf Me.OnfvGetMPDCOUTOperationCompleted
            End If
            ' The returned RsDet is reachable only through the completed event's results.
            Me.InvokeAsync("fvGetMPDCOUT", New Object() {sCons, DVn, RsDet, Comp}, Me.fvGetMPDCOUTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMPDCOUTOperationCompleted(ByVal arg As Object)
            ' The result is dropped when fvGetMPDCOUTCompleted has no handlers.
            If (Not (Me.fvGetMPDCOUTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both outputs travel inside invokeArgs.Results.
                RaiseEvent fvGetMPDCOUTCompleted(Me, New fvGetMPDCOUTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMJVDEBITVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMJVDEBITVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Blocking lookup with a ByRef detail DataSet in the third position.
            Dim results() As Object = Me.Invoke("fvGetMJVDEBITVou", New Object() {sCons, DVn, RsDet, Comp})
            ' Index 1 is the detail set returned by the service.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Index 0 is the main DataSet returned by the function.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMJVDEBITVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            ' Convenience overload without userState.
            Me.fvGetMJVDEBITVouAsync(sCons, DVn, RsDet, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMJVDEBITVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Created on first use, then reused.
            If (Me.fvGetMJVDEBITVouOperationCompleted Is Nothing) Then
                Me.fvGetMJVDEBITVouOperationCompleted = AddressOf Me.OnfvGetMJVDEBITVouOperationCompleted
            End If
            ' RsDet is passed by value here, so the caller's variable stays unchanged.
            Me.InvokeAsync("fvGetMJVDEBITVou", New Object() {sCons, DVn, RsDet, Comp}, Me.fvGetMJVDEBITVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMJVDEBITVouOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building args.
            If (Not (Me.fvGetMJVDEBITVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetMJVDEBITVouCompleted with both returned sets inside Results.
                RaiseEvent fvGetMJVDEBITVouCompleted(Me, New fvGetMJVDEBITVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMRctVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMRctVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' The first parameter is named Pwd rather than sCons, but its value still goes first
            ' in the array, followed by the voucher number, the ByRef detail set and Comp.
            Dim results() As Object = Me.Invoke("fvGetMRctVou", New Object() {Pwd, DVn, RsDet, Comp})
            ' Reads the returned detail set from index 1 into the caller's RsDet.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Returns the main DataSet from index 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMRctVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            ' Forwards with Nothing as userState.
            Me.fvGetMRctVouAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMRctVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Lazy one-time callback creation for this lookup.
            If (Me.fvGetMRctVouOperationCompleted Is Nothing) Then
                Me.fvGetMRctVouOperationCompleted = AddressOf Me.OnfvGetMRctVouOperationCompleted
            End If
            ' Array order must stay Pwd, DVn, RsDet, Comp to match the blocking form.
            Me.InvokeAsync("fvGetMRctVou", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetMRctVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMRctVouOperationCompleted(ByVal arg As Object)
            ' Completion is ignored without subscribers.
            If (Not (Me.fvGetMRctVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the two-entry Results array to the fvGetMRctVouCompleted args.
                RaiseEvent fvGetMRctVouCompleted(Me, New fvGetMRctVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMRctVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMRctVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Blocking call only; this operation has no async form here. Request layout matches
            ' fvGetMRctVou.
            Dim results() As Object = Me.Invoke("fvGetMRctVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp})
            ' Replaces the caller's RsDet with the second DataSet from the response.
            RsDet = CType(results(1),System.Data.DataSet)
            ' Returns the first DataSet, or Nothing if the response held none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
