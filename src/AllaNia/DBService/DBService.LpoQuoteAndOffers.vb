' Exposes a group of remote web service operations as ordinary VB calls, by extending the SOAP
' HTTP client base class. Each operation comes in two forms. The synchronous function sends its
' arguments through Invoke and casts the first returned value to a DataSet or String. The async
' overloads send the same arguments through InvokeAsync and report back through a private callback
' that raises a matching Completed event. For each operation, the callback delegate is created
' once per proxy instance, and the event is raised only when a handler is attached.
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
        ''' The SOAP action and the request and response namespaces in this attribute must match the
        ''' service's contract. Wrapped literal style puts the parameters inside one element named
        ''' after the operation, so renaming the method or its parameters changes what goes over the
        ''' wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptLPONEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptLPONEW(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As System.Data.DataSet
            ' Invoke blocks until the reply arrives. It serializes the array values in order,
            ' under the names of this method's parameters, so the array order must match the
            ' signature. A SOAP fault or transport error surfaces here as an exception, not as a
            ' return value.
            Dim results() As Object = Me.Invoke("fvRptLPONEW", New Object() {sConnStr, Billno, BRCOD})
            ' Element 0 of the results array is the operation's return value. If the service
            ' returns no DataSet, the cast yields Nothing instead of throwing, so callers must
            ' check for it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, so completions started here
        ''' carry no caller token.
        ''' </summary>
        Public Overloads Sub fvRptLPONEWAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String)
            Me.fvRptLPONEWAsync(sConnStr, Billno, BRCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvRptLPONEWAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String, ByVal userState As Object)
            ' The delegate is created on the first async call and stored in a field, so later
            ' calls on the same proxy reuse one delegate instead of allocating a new one each
            ' time.
            If (Me.fvRptLPONEWOperationCompleted Is Nothing) Then
                Me.fvRptLPONEWOperationCompleted = AddressOf Me.OnfvRptLPONEWOperationCompleted
            End If
            ' Returns at once without waiting for the reply. userState is handed back in the event
            ' arguments and is the key that the base class's CancelAsync takes, so a caller with
            ' several calls in flight can tell them apart by passing distinct objects.
            Me.InvokeAsync("fvRptLPONEW", New Object() {sConnStr, Billno, BRCOD}, Me.fvRptLPONEWOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the async call ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnfvRptLPONEWOperationCompleted(ByVal arg As Object)
            ' The CompletedEvent field is the event's hidden backing delegate. If nobody
            ' subscribed, the reply is dropped without building event arguments.
            If (Not (Me.fvRptLPONEWCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class passes InvokeCompletedEventArgs to
                ' completion callbacks. Changing the callback wiring would break it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results can be Nothing when Error is set or the call was cancelled. Handlers
                ' should check Error and Cancelled before they read the result from these
                ' arguments.
                RaiseEvent fvRptLPONEWCompleted(Me, New fvRptLPONEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same SOAP binding as the other operations, but this operation returns a String instead
        ''' of a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPDLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPDLPO(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As String
            ' The four strings go by position. Swapping two of them still compiles, but it sends
            ' each value under the wrong element name.
            Dim results() As Object = Me.Invoke("fbUPDLPO", New Object() {Ts, Tdet, sc, Usr})
            ' A null string from the service gives Nothing here. The cast does not replace it with
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub fbUPDLPOAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String)
            Me.fbUPDLPOAsync(Ts, Tdet, sc, Usr, Nothing)
        End Sub
        
        Public Overloads Sub fbUPDLPOAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String, ByVal userState As Object)
            ' Same lazy, one-time delegate setup as the other async operations. Each operation has
            ' its own field, so their callbacks never cross.
            If (Me.fbUPDLPOOperationCompleted Is Nothing) Then
                Me.fbUPDLPOOperationCompleted = AddressOf Me.OnfbUPDLPOOperationCompleted
            End If
            ' The argument array here must stay in step with the synchronous version's array, or
            ' the two forms will send different requests for the same inputs.
            Me.InvokeAsync("fbUPDLPO", New Object() {Ts, Tdet, sc, Usr}, Me.fbUPDLPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUPDLPOOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when no handler is attached to fbUPDLPOCompleted.
            If (Not (Me.fbUPDLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result, or the Error if the call failed, reaches subscribers only
                ' through these event arguments.
                RaiseEvent fbUPDLPOCompleted(Me, New fbUPDLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes eighteen parameters, sixteen of them strings, and serializes them all by position
        ''' under their parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLASTMONTHSALES", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLASTMONTHSALES(ByVal Sc As String, ByVal dtf As String, ByVal dtt As String, ByVal sopt As Integer, ByVal Dtfr As String, ByVal Dtto As String, ByVal Dtfr2 As String, ByVal Dtto2 As String, ByVal Cdtf As String, ByVal Cdtt As String, ByVal DTFR3 As String, ByVal dtto3 As String, ByVal dtfr6 As String, ByVal dtto6 As String, ByVal dtfr12 As String, ByVal dtto12 As String, ByVal pmcod As String, ByVal Brcod As String) As System.Data.DataSet
            ' With this many same-typed strings, the array order is the only thing tying each
            ' value to its parameter name. For example, if Dtfr2 and Dtto2 trade places in this
            ' array, the call still compiles and runs, but the service receives each value under
            ' the other's name. sopt is the one Integer, so it serializes as a number, not as
            ' text.
            Dim results() As Object = Me.Invoke("fvGetLASTMONTHSALES", New Object() {Sc, dtf, dtt, sopt, Dtfr, Dtto, Dtfr2, Dtto2, Cdtf, Cdtt, DTFR3, dtto3, dtfr6, dtto6, dtfr12, dtto12, pmcod, Brcod})
            ' Element 0 holds the returned DataSet, or Nothing if the service sent none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Same eighteen arguments as the synchronous call, forwarded with Nothing as the user
        ''' state.
        ''' </summary>
        Public Overloads Sub fvGetLASTMONTHSALESAsync(ByVal Sc As String, ByVal dtf As String, ByVal dtt As String, ByVal sopt As Integer, ByVal Dtfr As String, ByVal Dtto As String, ByVal Dtfr2 As String, ByVal Dtto2 As String, ByVal Cdtf As String, ByVal Cdtt As String, ByVal DTFR3 As String, ByVal dtto3 As String, ByVal dtfr6 As String, ByVal dtto6 As String, ByVal dtfr12 As String, ByVal dtto12 As String, ByVal pmcod As String, ByVal Brcod As String)
            Me.fvGetLASTMONTHSALESAsync(Sc, dtf, dtt, sopt, Dtfr, Dtto, Dtfr2, Dtto2, Cdtf, Cdtt, DTFR3, dtto3, dtfr6, dtto6, dtfr12, dtto12, pmcod, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLASTMONTHSALESAsync(ByVal Sc As String, ByVal dtf As String, ByVal dtt As String, ByVal sopt As Integer, ByVal Dtfr As String, ByVal Dtto As String, ByVal Dtfr2 As String, ByVal Dtto2 As String, ByVal Cdtf As String, ByVal Cdtt As String, ByVal DTFR3 As String, ByVal dtto3 As String, ByVal dtfr6 As String, ByVal dtto6 As String, ByVal dtfr12 As String, ByVal dtto12 As String, ByVal pmcod As String, ByVal Brcod As String, ByVal userState As Object)
            ' Creates the completion delegate for this operation only once per proxy instance.
            If (Me.fvGetLASTMONTHSALESOperationCompleted Is Nothing) Then
                Me.fvGetLASTMONTHSALESOperationCompleted = AddressOf Me.OnfvGetLASTMONTHSALESOperationCompleted
            End If
            ' Keep this array identical in order to the one in the synchronous function above,
            ' because both build the same request.
            Me.InvokeAsync("fvGetLASTMONTHSALES", New Object() {Sc, dtf, dtt, sopt, Dtfr, Dtto, Dtfr2, Dtto2, Cdtf, Cdtt, DTFR3, dtto3, dtfr6, dtto6, dtfr12, dtto12, pmcod, Brcod}, Me.fvGetLASTMONTHSALESOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLASTMONTHSALESOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is silently ignored.
            If (Not (Me.fvGetLASTMONTHSALESCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the raw results array. Any typed accessor on the
                ' event-args class reads from it.
                RaiseEvent fvGetLASTMONTHSALESCompleted(Me, New fvGetLASTMONTHSALESCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A five-argument operation returning a DataSet, with the same SOAP binding as the others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGit(ByVal Scon As String, ByVal pmcod As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Blocks until the reply arrives. Faults are thrown, not returned.
            Dim results() As Object = Me.Invoke("fvGetGit", New Object() {Scon, pmcod, BRCOD, wusr, Wpwd})
            ' Casts the first result to a DataSet. A missing result becomes Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetGitAsync(ByVal Scon As String, ByVal pmcod As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String)
            Me.fvGetGitAsync(Scon, pmcod, BRCOD, wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetGitAsync(ByVal Scon As String, ByVal pmcod As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazily creates the callback delegate the first time this async operation is used.
            If (Me.fvGetGitOperationCompleted Is Nothing) Then
                Me.fvGetGitOperationCompleted = AddressOf Me.OnfvGetGitOperationCompleted
            End If
            ' Returns immediately. The reply arrives later through OnfvGetGitOperationCompleted.
            Me.InvokeAsync("fvGetGit", New Object() {Scon, pmcod, BRCOD, wusr, Wpwd}, Me.fvGetGitOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetGitOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached to fvGetGitCompleted.
            If (Not (Me.fvGetGitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState given to the async call comes back here unchanged, so handlers can
                ' match replies to requests.
                RaiseEvent fvGetGitCompleted(Me, New fvGetGitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same five parameter positions as fvGetGit, but the second parameter is named
        ''' Billno, so on the wire it goes under that element name instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetQUOTFOREDIT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetQUOTFOREDIT(ByVal Scon As String, ByVal Billno As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Because of wrapped literal style, the element names come from this method's
            ' parameters, not from any names the caller uses.
            Dim results() As Object = Me.Invoke("fvGetQUOTFOREDIT", New Object() {Scon, Billno, BRCOD, wusr, Wpwd})
            ' The returned DataSet may be Nothing if the service sent no result.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub fvGetQUOTFOREDITAsync(ByVal Scon As String, ByVal Billno As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String)
            Me.fvGetQUOTFOREDITAsync(Scon, Billno, BRCOD, wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetQUOTFOREDITAsync(ByVal Scon As String, ByVal Billno As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' One delegate per proxy instance, created on the first async call.
            If (Me.fvGetQUOTFOREDITOperationCompleted Is Nothing) Then
                Me.fvGetQUOTFOREDITOperationCompleted = AddressOf Me.OnfvGetQUOTFOREDITOperationCompleted
            End If
            ' Sends the same five values in the same order as the synchronous version.
            Me.InvokeAsync("fvGetQUOTFOREDIT", New Object() {Scon, Billno, BRCOD, wusr, Wpwd}, Me.fvGetQUOTFOREDITOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetQUOTFOREDITOperationCompleted(ByVal arg As Object)
            ' Raising the event is skipped when nothing subscribes.
            If (Not (Me.fvGetQUOTFOREDITCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight from the base
                ' class's completion arguments.
                RaiseEvent fvGetQUOTFOREDITCompleted(Me, New fvGetQUOTFOREDITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two date-named strings and an Integer option go out in this order, followed by the
        ''' branch code and the wusr and Wpwd values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetQUOTSTATUS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetQUOTSTATUS(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Opt is sent as a number. The date strings go as plain text, so the service decides
            ' how to parse them.
            Dim results() As Object = Me.Invoke("fvGetQUOTSTATUS", New Object() {Scon, Dtf, Dtt, Opt, BRCOD, wusr, Wpwd})
            ' Element 0 is the returned DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetQUOTSTATUSAsync(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String)
            Me.fvGetQUOTSTATUSAsync(Scon, Dtf, Dtt, Opt, BRCOD, wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetQUOTSTATUSAsync(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation.
            If (Me.fvGetQUOTSTATUSOperationCompleted Is Nothing) Then
                Me.fvGetQUOTSTATUSOperationCompleted = AddressOf Me.OnfvGetQUOTSTATUSOperationCompleted
            End If
            ' The parameter order matches fvGetTracking's, but the two operations have separate
            ' callbacks and events.
            Me.InvokeAsync("fvGetQUOTSTATUS", New Object() {Scon, Dtf, Dtt, Opt, BRCOD, wusr, Wpwd}, Me.fvGetQUOTSTATUSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetQUOTSTATUSOperationCompleted(ByVal arg As Object)
            ' No handler means the reply is discarded.
            If (Not (Me.fvGetQUOTSTATUSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before they read the result.
                RaiseEvent fvGetQUOTSTATUSCompleted(Me, New fvGetQUOTSTATUSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same seven-parameter shape as fvGetQUOTSTATUS, but with its own SOAP action, so the
        ''' service routes the call to a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTracking", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTracking(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Sends the values in signature order and blocks until the reply arrives or an
            ' exception is thrown.
            Dim results() As Object = Me.Invoke("fvGetTracking", New Object() {Scon, Dtf, Dtt, Opt, BRCOD, wusr, Wpwd})
            ' A missing result gives Nothing rather than an error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetTrackingAsync(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String)
            Me.fvGetTrackingAsync(Scon, Dtf, Dtt, Opt, BRCOD, wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetTrackingAsync(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Creates the delegate once and reuses it on later calls.
            If (Me.fvGetTrackingOperationCompleted Is Nothing) Then
                Me.fvGetTrackingOperationCompleted = AddressOf Me.OnfvGetTrackingOperationCompleted
            End If
            ' Completion is routed to OnfvGetTrackingOperationCompleted.
            Me.InvokeAsync("fvGetTracking", New Object() {Scon, Dtf, Dtt, Opt, BRCOD, wusr, Wpwd}, Me.fvGetTrackingOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetTrackingOperationCompleted(ByVal arg As Object)
            ' Skips event creation when fvGetTrackingCompleted has no subscribers.
            If (Not (Me.fvGetTrackingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results array on to subscribers.
                RaiseEvent fvGetTrackingCompleted(Me, New fvGetTrackingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter named s is serialized under the element name s, because wrapped style
        ''' takes names from this signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBilloffers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBilloffers(ByVal sCons As String, ByVal s As String, ByVal BrCod As String) As System.Data.DataSet
            ' Three strings are sent in positional order.
            Dim results() As Object = Me.Invoke("fvGetBilloffers", New Object() {sCons, s, BrCod})
            ' The DataSet comes from element 0, or is Nothing if absent.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub fvGetBilloffersAsync(ByVal sCons As String, ByVal s As String, ByVal BrCod As String)
            Me.fvGetBilloffersAsync(sCons, s, BrCod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBilloffersAsync(ByVal sCons As String, ByVal s As String, ByVal BrCod As String, ByVal userState As Object)
            ' One-time delegate setup for this operation.
            If (Me.fvGetBilloffersOperationCompleted Is Nothing) Then
                Me.fvGetBilloffersOperationCompleted = AddressOf Me.OnfvGetBilloffersOperationCompleted
            End If
            ' Returns immediately. The outcome arrives through the Completed event.
            Me.InvokeAsync("fvGetBilloffers", New Object() {sCons, s, BrCod}, Me.fvGetBilloffersOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBilloffersOperationCompleted(ByVal arg As Object)
            ' Ignores the completion when no handler is attached.
            If (Not (Me.fvGetBilloffersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the operation-specific event arguments from the base class's completion
                ' data.
                RaiseEvent fvGetBilloffersCompleted(Me, New fvGetBilloffersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single string and returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCombolist", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCombolist(ByVal sC As String) As System.Data.DataSet
            ' The one-element array must still match the parameter name sC for the element to be
            ' recognised.
            Dim results() As Object = Me.Invoke("fvGetCombolist", New Object() {sC})
            ' Returns Nothing when the service sends back no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetCombolistAsync(ByVal sC As String)
            Me.fvGetCombolistAsync(sC, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCombolistAsync(ByVal sC As String, ByVal userState As Object)
            ' The delegate is shared by every async call of this operation on this proxy.
            If (Me.fvGetCombolistOperationCompleted Is Nothing) Then
                Me.fvGetCombolistOperationCompleted = AddressOf Me.OnfvGetCombolistOperationCompleted
            End If
            ' Sends the single argument and returns without waiting.
            Me.InvokeAsync("fvGetCombolist", New Object() {sC}, Me.fvGetCombolistOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCombolistOperationCompleted(ByVal arg As Object)
            ' Drops the result if nothing is listening.
            If (Not (Me.fvGetCombolistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the results array, the error and the cancellation flag
                ' together.
                RaiseEvent fvGetCombolistCompleted(Me, New fvGetCombolistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same one-string shape as fvGetCombolist, but a separate SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSUBlist", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSUBlist(ByVal sC As String) As System.Data.DataSet
            ' Blocks until the reply arrives. Exceptions come from faults or transport errors.
            Dim results() As Object = Me.Invoke("fvGetSUBlist", New Object() {sC})
            ' Element 0 is the DataSet result.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub fvGetSUBlistAsync(ByVal sC As String)
            Me.fvGetSUBlistAsync(sC, Nothing)
        End Sub
        
        Public Overloads Sub fvGetSUBlistAsync(ByVal sC As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.fvGetSUBlistOperationCompleted Is Nothing) Then
                Me.fvGetSUBlistOperationCompleted = AddressOf Me.OnfvGetSUBlistOperationCompleted
            End If
            ' The reply comes back through OnfvGetSUBlistOperationCompleted.
            Me.InvokeAsync("fvGetSUBlist", New Object() {sC}, Me.fvGetSUBlistOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSUBlistOperationCompleted(ByVal arg As Object)
            ' No subscribers means nothing is raised.
            If (Not (Me.fvGetSUBlistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState from the call is passed back for correlation.
                RaiseEvent fvGetSUBlistCompleted(Me, New fvGetSUBlistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter shape matches fvRptLPONEW and fvRptJOBOUTWARD. Only the SOAP action tells
        ''' these three apart on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptbillOFFER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptbillOFFER(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As System.Data.DataSet
            ' Sends the three strings in order.
            Dim results() As Object = Me.Invoke("fvRptbillOFFER", New Object() {sConnStr, Billno, BRCOD})
            ' Casts the reply to a DataSet. Nothing means no result was sent.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvRptbillOFFERAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String)
            Me.fvRptbillOFFERAsync(sConnStr, Billno, BRCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvRptbillOFFERAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String, ByVal userState As Object)
            ' Lazily creates the delegate for this operation.
            If (Me.fvRptbillOFFEROperationCompleted Is Nothing) Then
                Me.fvRptbillOFFEROperationCompleted = AddressOf Me.OnfvRptbillOFFEROperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("fvRptbillOFFER", New Object() {sConnStr, Billno, BRCOD}, Me.fvRptbillOFFEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptbillOFFEROperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.fvRptbillOFFERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error before they use the results.
                RaiseEvent fvRptbillOFFERCompleted(Me, New fvRptbillOFFERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third operation with the sConnStr, Billno and BRCOD parameter shape. Its own action
        ''' string routes it on the service side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptJOBOUTWARD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptJOBOUTWARD(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As System.Data.DataSet
            ' Blocks for the reply and throws on faults.
            Dim results() As Object = Me.Invoke("fvRptJOBOUTWARD", New Object() {sConnStr, Billno, BRCOD})
            ' Element 0 is returned as a DataSet, or as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub fvRptJOBOUTWARDAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String)
            Me.fvRptJOBOUTWARDAsync(sConnStr, Billno, BRCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvRptJOBOUTWARDAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String, ByVal userState As Object)
            ' One delegate per proxy instance, created on first use.
            If (Me.fvRptJOBOUTWARDOperationCompleted Is Nothing) Then
                Me.fvRptJOBOUTWARDOperationCompleted = AddressOf Me.OnfvRptJOBOUTWARDOperationCompleted
            End If
            ' Returns without waiting. Completion goes through
            ' OnfvRptJOBOUTWARDOperationCompleted.
            Me.InvokeAsync("fvRptJOBOUTWARD", New Object() {sConnStr, Billno, BRCOD}, Me.fvRptJOBOUTWARDOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptJOBOUTWARDOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.fvRptJOBOUTWARDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in this operation's own event-args type.
                RaiseEvent fvRptJOBOUTWARDCompleted(Me, New fvRptJOBOUTWARDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes strings, Doubles and an Integer. Each value is serialized by its declared type, so
        ''' Rhid, Rhvn and Locid go out as numbers, not text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Add_Rental", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Add_Rental(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
            ' Eleven values are sent in signature order. Swapping values of the same type, such as
            ' Xs1 and xs2 or Rhid and Locid, would still compile but would send wrong data.
            Dim results() As Object = Me.Invoke("Add_Rental", New Object() {Xs1, xs2, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, Wsname, Wpwd, sCons})
            ' The result is a String. A null reply becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all eleven arguments with Nothing as the user state. The overload it calls sets
        ''' up the completion callback and starts the request.
        ''' </summary>
        Public Overloads Sub Add_RentalAsync(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String)
            Me.Add_RentalAsync(Xs1, xs2, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, Wsname, Wpwd, sCons, Nothing)
        End Sub
        
    End Class
    
End Namespace
