' Exposes a set of remote SOAP operations as methods of a client proxy, and defines holder classes
' for the results of asynchronous calls. Most operations come in two forms. The blocking form
' sends its arguments, in order, through Invoke and casts the first returned element to the
' declared type. The Async form hands the same argument array to InvokeAsync along with a
' completion delegate that is cached on first use. When an asynchronous call finishes, that
' delegate repackages the completion data into operation-specific event args and raises the
' matching event, but only if a handler is attached. The result holders keep the raw result array,
' and their Result property rethrows a failure or cancellation before casting element zero.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for fvGetWEBUserXSB calls started through InvokeAsync. It does
        ''' nothing unless a handler is attached to fvGetWEBUserXSBCompleted, so with no subscriber
        ''' the reply, including any error, is discarded without notice.
        ''' </summary>
        Private Sub OnfvGetWEBUserXSBOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetWEBUserXSBCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs boxed as Object, so
                ' this cast holds for calls routed here. Its Results, Error, Cancelled and
                ' UserState are passed on to the typed args that subscribers read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetWEBUserXSBCompleted(Me, New fvGetWEBUserXSBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In the wrapped literal style, the parameter names become the XML element names of the
        ''' request. Renaming sConnStr or sName therefore changes the message the service receives.
        ''' The action and both namespaces must also match the service's description.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetWEBUserX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetWEBUserX(ByVal sConnStr As String, ByVal sName As String) As String
            ' Invoke serializes the array in the order given and blocks the calling thread until
            ' the response is read. A SOAP fault or transport failure is thrown from here instead
            ' of being returned.
            Dim results() As Object = Me.Invoke("fvGetWEBUserX", New Object() {sConnStr, sName})
            ' Element 0 of the array Invoke returns holds the operation's return value. Later
            ' elements exist only for ByRef parameters, and this operation has none. A nil reply
            ' comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the caller state, so the completed event
        ''' reports a UserState of Nothing and several such calls cannot be told apart by state.
        ''' </summary>
        Public Sub fvGetWEBUserXAsync(ByVal sConnStr As String, ByVal sName As String)
            Me.fvGetWEBUserXAsync(sConnStr, sName, Nothing)
        End Sub
        
        Public Sub fvGetWEBUserXAsync(ByVal sConnStr As String, ByVal sName As String, ByVal userState As Object)
            ' The callback delegate is created on first use and cached in this instance, so every
            ' asynchronous fvGetWEBUserX call made through it finishes in the same handler.
            If (Me.fvGetWEBUserXOperationCompleted Is Nothing) Then
                Me.fvGetWEBUserXOperationCompleted = AddressOf Me.OnfvGetWEBUserXOperationCompleted
            End If
            ' Returns at once. When the reply arrives, the cached callback receives userState
            ' back, which lets a handler match replies to requests.
            Me.InvokeAsync("fvGetWEBUserX", New Object() {sConnStr, sName}, Me.fvGetWEBUserXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetWEBUserXCompleted only when a handler is attached. The string reply travels
        ''' at index 0 of the results array passed into the event args.
        ''' </summary>
        Private Sub OnfvGetWEBUserXOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetWEBUserXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetWEBUserXCompleted(Me, New fvGetWEBUserXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same wrapped literal binding, with four string parameters whose names and order
        ''' form the request. The reply is read back into a DataSet from the response XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUserRights", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUserRights(ByVal sConnStr As String, ByVal sName As String, ByVal sMenu As String, ByVal sCode As String) As System.Data.DataSet
            ' The four values must appear in the same order as the parameters declared above,
            ' because Invoke matches array positions to them.
            Dim results() As Object = Me.Invoke("fvGetUserRights", New Object() {sConnStr, sName, sMenu, sCode})
            ' Element 0 is cast to DataSet. If the reply is nil, CType passes Nothing through
            ' without error, so callers must check for it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the full overload below.
        ''' </summary>
        Public Sub fvGetUserRightsAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sMenu As String, ByVal sCode As String)
            Me.fvGetUserRightsAsync(sConnStr, sName, sMenu, sCode, Nothing)
        End Sub
        
        Public Sub fvGetUserRightsAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sMenu As String, ByVal sCode As String, ByVal userState As Object)
            ' The completion delegate is cached lazily, as in the other Async methods, so repeated
            ' calls reuse one delegate.
            If (Me.fvGetUserRightsOperationCompleted Is Nothing) Then
                Me.fvGetUserRightsOperationCompleted = AddressOf Me.OnfvGetUserRightsOperationCompleted
            End If
            ' Non-blocking. The argument array is sent in the same order as in the synchronous
            ' fvGetUserRights.
            Me.InvokeAsync("fvGetUserRights", New Object() {sConnStr, sName, sMenu, sCode}, Me.fvGetUserRightsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Errors are not thrown here; they travel inside the event args and surface only to
        ''' fvGetUserRightsCompleted subscribers.
        ''' </summary>
        Private Sub OnfvGetUserRightsOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetUserRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUserRightsCompleted(Me, New fvGetUserRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four string parameters, including WsName and WsPwd, are sent as named XML elements, and
        ''' the reply is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUserRightsXSB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUserRightsXSB(ByVal sConnStr As String, ByVal sName As String, ByVal WsName As String, ByVal WsPwd As String) As String
            ' The argument order here must match the declared parameter order: sConnStr, sName,
            ' WsName, WsPwd.
            Dim results() As Object = Me.Invoke("fvGetUserRightsXSB", New Object() {sConnStr, sName, WsName, WsPwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without caller state, so UserState in the completed args is Nothing.
        ''' </summary>
        Public Sub fvGetUserRightsXSBAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.fvGetUserRightsXSBAsync(sConnStr, sName, WsName, WsPwd, Nothing)
        End Sub
        
        Public Sub fvGetUserRightsXSBAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The callback is created only once per instance.
            If (Me.fvGetUserRightsXSBOperationCompleted Is Nothing) Then
                Me.fvGetUserRightsXSBOperationCompleted = AddressOf Me.OnfvGetUserRightsXSBOperationCompleted
            End If
            Me.InvokeAsync("fvGetUserRightsXSB", New Object() {sConnStr, sName, WsName, WsPwd}, Me.fvGetUserRightsXSBOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes results, error, cancellation flag and state unchanged to
        ''' fvGetUserRightsXSBCompleted handlers.
        ''' </summary>
        Private Sub OnfvGetUserRightsXSBOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetUserRightsXSBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUserRightsXSBCompleted(Me, New fvGetUserRightsXSBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same four parameters as fvGetUserRights but returns a string instead of a
        ''' DataSet, so the two cannot be swapped without changing how the caller reads the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUserRightsX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUserRightsX(ByVal sConnStr As String, ByVal sName As String, ByVal sMenu As String, ByVal sCode As String) As String
            Dim results() As Object = Me.Invoke("fvGetUserRightsX", New Object() {sConnStr, sName, sMenu, sCode})
            ' A nil reply yields Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Sub fvGetUserRightsXAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sMenu As String, ByVal sCode As String)
            Me.fvGetUserRightsXAsync(sConnStr, sName, sMenu, sCode, Nothing)
        End Sub
        
        Public Sub fvGetUserRightsXAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sMenu As String, ByVal sCode As String, ByVal userState As Object)
            ' Reuses the cached delegate after the first call.
            If (Me.fvGetUserRightsXOperationCompleted Is Nothing) Then
                Me.fvGetUserRightsXOperationCompleted = AddressOf Me.OnfvGetUserRightsXOperationCompleted
            End If
            Me.InvokeAsync("fvGetUserRightsX", New Object() {sConnStr, sName, sMenu, sCode}, Me.fvGetUserRightsXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' No handler means no notification, and any error from the call goes unseen.
        ''' </summary>
        Private Sub OnfvGetUserRightsXOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetUserRightsXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUserRightsXCompleted(Me, New fvGetUserRightsXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation replies with a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbDeleteUserRights", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbDeleteUserRights(ByVal sConnStr As String, ByVal sName As String) As Boolean
            Dim results() As Object = Me.Invoke("fbDeleteUserRights", New Object() {sConnStr, sName})
            ' CType of a Nothing element to Boolean yields False, so a missing value reads the
            ' same as a real False reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Sub fbDeleteUserRightsAsync(ByVal sConnStr As String, ByVal sName As String)
            Me.fbDeleteUserRightsAsync(sConnStr, sName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two-argument array matches the synchronous overload exactly, so both paths send
        ''' identical requests.
        ''' </summary>
        Public Sub fbDeleteUserRightsAsync(ByVal sConnStr As String, ByVal sName As String, ByVal userState As Object)
            If (Me.fbDeleteUserRightsOperationCompleted Is Nothing) Then
                Me.fbDeleteUserRightsOperationCompleted = AddressOf Me.OnfbDeleteUserRightsOperationCompleted
            End If
            Me.InvokeAsync("fbDeleteUserRights", New Object() {sConnStr, sName}, Me.fbDeleteUserRightsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fbDeleteUserRightsCompleted with the Boolean still boxed in the results array.
        ''' </summary>
        Private Sub OnfbDeleteUserRightsOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbDeleteUserRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbDeleteUserRightsCompleted(Me, New fbDeleteUserRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The other rights operations send sConnStr first. This one sends sCons last, after Unm,
        ''' Ucod and Umenu, so callers moving between them must reorder their values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddUserRights", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddUserRights(ByVal Unm As String, ByVal Ucod As String, ByVal Umenu As String, ByVal sCons As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddUserRights", New Object() {Unm, Ucod, Umenu, sCons})
            ' A missing reply converts to False, as with the other Boolean operations.
            Return CType(results(0),Boolean)
        End Function
        
        Public Sub fbAddUserRightsAsync(ByVal Unm As String, ByVal Ucod As String, ByVal Umenu As String, ByVal sCons As String)
            Me.fbAddUserRightsAsync(Unm, Ucod, Umenu, sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state-taking overload. Both overloads end in the same cached callback.
        ''' </summary>
        Public Sub fbAddUserRightsAsync(ByVal Unm As String, ByVal Ucod As String, ByVal Umenu As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fbAddUserRightsOperationCompleted Is Nothing) Then
                Me.fbAddUserRightsOperationCompleted = AddressOf Me.OnfbAddUserRightsOperationCompleted
            End If
            Me.InvokeAsync("fbAddUserRights", New Object() {Unm, Ucod, Umenu, sCons}, Me.fbAddUserRightsOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddUserRightsOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddUserRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddUserRightsCompleted(Me, New fbAddUserRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string parameters whose names URNM, Xs and a become the request's element names,
        ''' so changing their case or spelling alters the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddUserRightsall", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddUserRightsall(ByVal URNM As String, ByVal Xs As String, ByVal a As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddUserRightsall", New Object() {URNM, Xs, a})
            ' Reads only element 0 because no parameter is ByRef.
            Return CType(results(0),Boolean)
        End Function
        
        Public Sub fbAddUserRightsallAsync(ByVal URNM As String, ByVal Xs As String, ByVal a As String)
            Me.fbAddUserRightsallAsync(URNM, Xs, a, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must keep the same three-item order as the synchronous call.
        ''' </summary>
        Public Sub fbAddUserRightsallAsync(ByVal URNM As String, ByVal Xs As String, ByVal a As String, ByVal userState As Object)
            If (Me.fbAddUserRightsallOperationCompleted Is Nothing) Then
                Me.fbAddUserRightsallOperationCompleted = AddressOf Me.OnfbAddUserRightsallOperationCompleted
            End If
            Me.InvokeAsync("fbAddUserRightsall", New Object() {URNM, Xs, a}, Me.fbAddUserRightsallOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fbAddUserRightsallCompleted only for attached handlers.
        ''' </summary>
        Private Sub OnfbAddUserRightsallOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddUserRightsallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddUserRightsallCompleted(Me, New fbAddUserRightsallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters, sc and BRCOD, with a DataSet reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTLPOPending", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTLPOPending(ByVal sc As String, ByVal BRCOD As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetTLPOPending", New Object() {sc, BRCOD})
            ' Nothing is returned unchanged if the reply is nil.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Sub fvGetTLPOPendingAsync(ByVal sc As String, ByVal BRCOD As String)
            Me.fvGetTLPOPendingAsync(sc, BRCOD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate, then starts the call without blocking.
        ''' </summary>
        Public Sub fvGetTLPOPendingAsync(ByVal sc As String, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fvGetTLPOPendingOperationCompleted Is Nothing) Then
                Me.fvGetTLPOPendingOperationCompleted = AddressOf Me.OnfvGetTLPOPendingOperationCompleted
            End If
            Me.InvokeAsync("fvGetTLPOPending", New Object() {sc, BRCOD}, Me.fvGetTLPOPendingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the completion through to fvGetTLPOPendingCompleted subscribers.
        ''' </summary>
        Private Sub OnfvGetTLPOPendingOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTLPOPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTLPOPendingCompleted(Me, New fvGetTLPOPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the fb prefix with the Boolean operations, but its reply is cast to String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddTLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddTLPO(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As String
            Dim results() As Object = Me.Invoke("fbAddTLPO", New Object() {Ts, Tdet, sc, Usr})
            ' A Boolean-style reading of this result would need its own conversion, since CType
            ' here produces a String.
            Return CType(results(0),String)
        End Function
        
        Public Sub fbAddTLPOAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String)
            Me.fbAddTLPOAsync(Ts, Tdet, sc, Usr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four values are sent in the order Ts, Tdet, sc, Usr, the same as in the blocking call.
        ''' </summary>
        Public Sub fbAddTLPOAsync(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String, ByVal userState As Object)
            If (Me.fbAddTLPOOperationCompleted Is Nothing) Then
                Me.fbAddTLPOOperationCompleted = AddressOf Me.OnfbAddTLPOOperationCompleted
            End If
            Me.InvokeAsync("fbAddTLPO", New Object() {Ts, Tdet, sc, Usr}, Me.fbAddTLPOOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fbAddTLPOCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnfbAddTLPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddTLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddTLPOCompleted(Me, New fbAddTLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RsDet is ByRef, so it is both sent in the request and read back from the response. Opt
        ''' is the only non-string, non-DataSet parameter in this group.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStomasPquery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStomasPquery(ByVal sc As String, ByVal sCode As String, ByVal Brcod As String, ByRef RsDet As System.Data.DataSet, ByVal Opt As Integer) As System.Data.DataSet
            ' RsDet's current value goes out as the fourth argument, so passing Nothing sends a
            ' nil element.
            Dim results() As Object = Me.Invoke("fvGetStomasPquery", New Object() {sc, sCode, Brcod, RsDet, Opt})
            ' Invoke places ByRef values after the return value, so index 1 is the RsDet that came
            ' back. The caller's variable is replaced by that object rather than updated in place.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Here RsDet is ByVal, so the caller's variable is never updated. The returned detail
        ''' DataSet sits at index 1 of the results array handed to the completed event, after the
        ''' main reply at index 0.
        ''' </summary>
        Public Sub fvGetStomasPqueryAsync(ByVal sc As String, ByVal sCode As String, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal Opt As Integer)
            Me.fvGetStomasPqueryAsync(sc, sCode, Brcod, RsDet, Opt, Nothing)
        End Sub
        
        Public Sub fvGetStomasPqueryAsync(ByVal sc As String, ByVal sCode As String, ByVal Brcod As String, ByVal RsDet As System.Data.DataSet, ByVal Opt As Integer, ByVal userState As Object)
            If (Me.fvGetStomasPqueryOperationCompleted Is Nothing) Then
                Me.fvGetStomasPqueryOperationCompleted = AddressOf Me.OnfvGetStomasPqueryOperationCompleted
            End If
            ' Sends the same five-item array as the synchronous call, including the outgoing
            ' RsDet.
            Me.InvokeAsync("fvGetStomasPquery", New Object() {sc, sCode, Brcod, RsDet, Opt}, Me.fvGetStomasPqueryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Both returned DataSets reach subscribers only through the results array in the event
        ''' args.
        ''' </summary>
        Private Sub OnfvGetStomasPqueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetStomasPqueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStomasPqueryCompleted(Me, New fvGetStomasPqueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards userState to the base method, which cancels the pending asynchronous call
        ''' started with that same state object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host equals localhost, in any letter case,
        ''' and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' so callers must pass an absolute URL.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Worked example: host LocalHost on port 8080 gives 8080 >= 1024 and a
            ' case-insensitive host match, so the result is True. The same host with no explicit
            ' port under the http scheme has port 80 and gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous fvGetRptGstSummary call. The base class holds the
    ''' error, cancellation flag and caller state, while this class keeps the raw results array.
    ''' DebuggerStepThrough makes the debugger step over its members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fvGetRptGstSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw array from the completed call. It is read only after Result has checked for an
        ''' error or cancellation.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these args. The array is stored as
        ''' given, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws TargetInvocationException wrapping the call's error if one occurred, or
                ' InvalidOperationException if the call was cancelled. Otherwise execution falls
                ' through to the cast.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the operation's DataSet reply, and it is cast on every read of
                ' Result.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the summary args, holding the DataSet outcome of fvGetRptGstSRETgrid.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fvGetRptGstSRETgridCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Reading Result on a failed or cancelled call throws here instead of returning
                ' stale or empty data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result holder for fvGetRptGstPurchasegrid, with a DataSet at element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fvGetRptGstPurchasegridCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The error check must precede the cast, because a failed call may not have a
                ' usable results array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result holder for fvGetRptGstPretgrid, following the same check-then-cast pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fvGetRptGstPretgridCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result holder for fbCreateGstSales, whose reply is a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fbCreateGstSalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Any failure or cancellation is thrown before element 0 is unboxed.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element would convert to False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean result holder for fbCreateGstSRET.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fbCreateGstSRETCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean result holder for fbCreateGstPurchase. Its constructor and Result follow the sales
    ''' holder exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fbCreateGstPurchaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean result holder for fbCreateGstPret.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fbCreateGstPretCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' DataSet result holder for fvGetGstSaleregHead. Result rethrows the call's failure before
    ''' returning element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fvGetGstSaleregheadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
