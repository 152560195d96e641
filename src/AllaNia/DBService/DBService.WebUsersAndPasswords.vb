' Sends document/literal SOAP requests to a remote web service and turns each reply into a
' DataSet, String or Boolean, with one public function per remote operation. Most operations have
' three entry points. A blocking function calls Invoke and casts the first reply element. An Async
' overload without userState forwards Nothing. A second Async overload creates a completion
' delegate once and hands the request to InvokeAsync. When a reply arrives, the matching private
' On...OperationCompleted handler wraps the base class's InvokeCompletedEventArgs in an
' operation-specific args object and raises that operation's Completed event; the delegate fields
' and event backing fields live on the proxy instance, so concurrent calls on one instance share
' them.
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
        ''' The first attribute argument becomes the SOAPAction header, and Wrapped style sends the
        ''' parameters as child elements named after the VB parameter names inside a
        ''' fvGetAdhocregister element in the request namespace; renaming S, Dtfr, Dtto or Brcod
        ''' therefore changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAdhocregister", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAdhocregister(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' Invoke finds this method's SOAP metadata by the string name, so the string must stay
            ' equal to the function name, and it matches the Object array to the parameters by
            ' position, so the array order must follow the signature. The call blocks until the
            ' reply arrives; a SOAP fault surfaces as a SoapException and an HTTP failure as a
            ' WebException.
            Dim results() As Object = Me.Invoke("fvGetAdhocregister", New Object() {S, Dtfr, Dtto, Brcod})
            ' With no ByRef parameters the reply array has one element, the return value, so index
            ' 0 is the DataSet; an empty return comes back as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means the completion event cannot tell this call apart from
        ''' other pending calls that also used Nothing.
        ''' </summary>
        Public Overloads Sub fvGetAdhocregisterAsync(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            Me.fvGetAdhocregisterAsync(S, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetAdhocregisterAsync(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            ' The delegate is built on the first async call and reused by later calls while the
            ' field stays set, so repeated calls do not allocate a new callback.
            If (Me.fvGetAdhocregisterOperationCompleted Is Nothing) Then
                Me.fvGetAdhocregisterOperationCompleted = AddressOf Me.OnfvGetAdhocregisterOperationCompleted
            End If
            ' InvokeAsync returns at once; the base class captures the caller's synchronization
            ' context, so the callback later runs there, for example on a Windows Forms UI thread.
            ' A non-null userState that is still pending on this instance is rejected by the base
            ' class, so overlapping calls need distinct state objects.
            Me.InvokeAsync("fvGetAdhocregister", New Object() {S, Dtfr, Dtto, Brcod}, Me.fvGetAdhocregisterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg arrives typed as Object because the callback is a SendOrPostCallback; it carries
        ''' Results, Error, Cancelled and UserState from the base class.
        ''' </summary>
        Private Sub OnfvGetAdhocregisterOperationCompleted(ByVal arg As Object)
            ' fvGetAdhocregisterCompletedEvent is the hidden backing field VB creates for the
            ' fvGetAdhocregisterCompleted event; testing it skips building event args when nobody
            ' has subscribed, so in that case the result is dropped.
            If (Not (Me.fvGetAdhocregisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on unchanged even when Error is set or the call was cancelled,
                ' so handlers have to check Error and Cancelled before reading the result.
                RaiseEvent fvGetAdhocregisterCompleted(Me, New fvGetAdhocregisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opt is the only non-string parameter in this operation and is serialized as an integer
        ''' element, while Dt, Brcod, Det and sCons go as string elements in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdPurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdPurchase(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String, ByVal Opt As Integer) As String
            ' Opt is boxed into the five-slot array; the slots must stay in signature order
            ' because Invoke serializes them by position against this method's parameters.
            Dim results() As Object = Me.Invoke("fsUpdPurchase", New Object() {Dt, Brcod, Det, sCons, Opt})
            ' CType on a Nothing reply yields Nothing, so a missing return value reaches the
            ' caller as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fsUpdPurchaseAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String, ByVal Opt As Integer)
            ' Forwards to the six-argument overload with Nothing as userState.
            Me.fsUpdPurchaseAsync(Dt, Brcod, Det, sCons, Opt, Nothing)
        End Sub
        
        Public Overloads Sub fsUpdPurchaseAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String, ByVal Opt As Integer, ByVal userState As Object)
            ' The test keeps one delegate per instance for this operation; it points at
            ' OnfsUpdPurchaseOperationCompleted, which raises fsUpdPurchaseCompleted.
            If (Me.fsUpdPurchaseOperationCompleted Is Nothing) Then
                Me.fsUpdPurchaseOperationCompleted = AddressOf Me.OnfsUpdPurchaseOperationCompleted
            End If
            ' The argument array is built at call time, so reassigning the caller's variables
            ' afterwards does not change a request already queued.
            Me.InvokeAsync("fsUpdPurchase", New Object() {Dt, Brcod, Det, sCons, Opt}, Me.fsUpdPurchaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdPurchaseOperationCompleted(ByVal arg As Object)
            ' Skips constructing fsUpdPurchaseCompletedEventArgs when no handler is attached to
            ' fsUpdPurchaseCompleted.
            If (Not (Me.fsUpdPurchaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdPurchaseCompleted(Me, New fsUpdPurchaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cab sits between Brcod and Det both in this signature and in the argument array below;
        ''' any reordering has to change both together, and the server sees the new element order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdPayment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdPayment(ByVal Dt As String, ByVal Brcod As String, ByVal Cab As String, ByVal Det As String, ByVal sCons As String) As String
            ' Five boxed strings in signature order; Invoke relies on position, not on names, when
            ' pairing them with parameters.
            Dim results() As Object = Me.Invoke("fsUpdPayment", New Object() {Dt, Brcod, Cab, Det, sCons})
            ' A single-element reply is cast to String; a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fsUpdPaymentAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Cab As String, ByVal Det As String, ByVal sCons As String)
            ' Forwards with Nothing as userState, so handlers cannot tell concurrent fsUpdPayment
            ' calls apart.
            Me.fsUpdPaymentAsync(Dt, Brcod, Cab, Det, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fsUpdPaymentAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Cab As String, ByVal Det As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.fsUpdPaymentOperationCompleted Is Nothing) Then
                ' Lazily binds the completion delegate; clearing the field elsewhere would only
                ' cause it to be rebuilt on the next call.
                Me.fsUpdPaymentOperationCompleted = AddressOf Me.OnfsUpdPaymentOperationCompleted
            End If
            ' The callback fsUpdPaymentOperationCompleted fires once the reply, a fault or a
            ' cancellation is processed.
            Me.InvokeAsync("fsUpdPayment", New Object() {Dt, Brcod, Cab, Det, sCons}, Me.fsUpdPaymentOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdPaymentOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdPaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array together with Error, Cancelled and
                ' UserState.
                RaiseEvent fsUpdPaymentCompleted(Me, New fsUpdPaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as fsUpdPurchase minus Opt; the two operations differ on the wire
        ''' through the SOAPAction value and the wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdSales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdSales(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String) As String
            ' Four strings in order Dt, Brcod, Det, sCons; this order must mirror the signature.
            Dim results() As Object = Me.Invoke("fsUpdSales", New Object() {Dt, Brcod, Det, sCons})
            ' The single reply element is cast to String; a Nothing reply reaches the caller as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fsUpdSalesAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String)
            Me.fsUpdSalesAsync(Dt, Brcod, Det, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fsUpdSalesAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String, ByVal userState As Object)
            ' Creates the delegate for fsUpdSales on first use and keeps it for later calls.
            If (Me.fsUpdSalesOperationCompleted Is Nothing) Then
                Me.fsUpdSalesOperationCompleted = AddressOf Me.OnfsUpdSalesOperationCompleted
            End If
            ' Returns before the request completes; the result reaches the caller only through
            ' fsUpdSalesCompleted.
            Me.InvokeAsync("fsUpdSales", New Object() {Dt, Brcod, Det, sCons}, Me.fsUpdSalesOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdSalesOperationCompleted(ByVal arg As Object)
            ' When fsUpdSalesCompleted has no subscribers, the reply, including any Error, is
            ' discarded here.
            If (Not (Me.fsUpdSalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsUpdSalesCompleted(Me, New fsUpdSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply is a Boolean, so callers get a single flag and no detail about why a delete
        ''' did not happen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbDeleteUsernew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbDeleteUsernew(ByVal sConnStr As String, ByVal sName As String) As Boolean
            Dim results() As Object = Me.Invoke("fbDeleteUsernew", New Object() {sConnStr, sName})
            ' CType(Nothing, Boolean) gives False, so a reply that deserializes to Nothing cannot
            ' be told apart from a server-reported False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbDeleteUsernewAsync(ByVal sConnStr As String, ByVal sName As String)
            ' Forwards with Nothing as userState.
            Me.fbDeleteUsernewAsync(sConnStr, sName, Nothing)
        End Sub
        
        Public Overloads Sub fbDeleteUsernewAsync(ByVal sConnStr As String, ByVal sName As String, ByVal userState As Object)
            ' One delegate per instance serves every fbDeleteUsernewAsync call once created.
            If (Me.fbDeleteUsernewOperationCompleted Is Nothing) Then
                Me.fbDeleteUsernewOperationCompleted = AddressOf Me.OnfbDeleteUsernewOperationCompleted
            End If
            ' Two-element array in signature order: sConnStr, then sName.
            Me.InvokeAsync("fbDeleteUsernew", New Object() {sConnStr, sName}, Me.fbDeleteUsernewOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbDeleteUsernewOperationCompleted(ByVal arg As Object)
            ' Avoids allocating fbDeleteUsernewCompletedEventArgs when fbDeleteUsernewCompleted
            ' has no handlers.
            If (Not (Me.fbDeleteUsernewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbDeleteUsernewCompleted(Me, New fbDeleteUsernewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares its parameter names with fbDeleteUsernew, so the child element names match; only
        ''' SOAPAction and the wrapper element distinguish the two requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUsernew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUsernew(ByVal sConnStr As String, ByVal sName As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetUsernew", New Object() {sConnStr, sName})
            ' The DataSet is deserialized from the reply XML into a new local object, so edits to
            ' it stay on the client unless sent back through another call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetUsernewAsync(ByVal sConnStr As String, ByVal sName As String)
            Me.fvGetUsernewAsync(sConnStr, sName, Nothing)
        End Sub
        
        Public Overloads Sub fvGetUsernewAsync(ByVal sConnStr As String, ByVal sName As String, ByVal userState As Object)
            ' Lazily binds OnfvGetUsernewOperationCompleted, which raises fvGetUsernewCompleted.
            If (Me.fvGetUsernewOperationCompleted Is Nothing) Then
                Me.fvGetUsernewOperationCompleted = AddressOf Me.OnfvGetUsernewOperationCompleted
            End If
            Me.InvokeAsync("fvGetUsernew", New Object() {sConnStr, sName}, Me.fvGetUsernewOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUsernewOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetUsernewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args
                ' unchanged.
                RaiseEvent fvGetUsernewCompleted(Me, New fvGetUsernewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbAddUserrightsnew, fbAddUser and fbUPDPWDNEW have identical Ts and sc parameters, so
        ''' the server can tell their requests apart only by SOAPAction and the wrapper element name
        ''' in each attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddUserrightsnew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddUserrightsnew(ByVal Ts As String, ByVal sc As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddUserrightsnew", New Object() {Ts, sc})
            ' Cast to Boolean; a Nothing reply becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddUserrightsnewAsync(ByVal Ts As String, ByVal sc As String)
            Me.fbAddUserrightsnewAsync(Ts, sc, Nothing)
        End Sub
        
        Public Overloads Sub fbAddUserrightsnewAsync(ByVal Ts As String, ByVal sc As String, ByVal userState As Object)
            ' Builds the completion delegate on the first async call of this operation.
            If (Me.fbAddUserrightsnewOperationCompleted Is Nothing) Then
                Me.fbAddUserrightsnewOperationCompleted = AddressOf Me.OnfbAddUserrightsnewOperationCompleted
            End If
            ' Arguments go in the order Ts, sc; swapping them would still compile because both are
            ' strings, but the server would receive the values under the wrong element names.
            Me.InvokeAsync("fbAddUserrightsnew", New Object() {Ts, sc}, Me.fbAddUserrightsnewOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddUserrightsnewOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddUserrightsnewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddUserrightsnewCompleted(Me, New fbAddUserrightsnewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fbAddUserrightsnew; only the operation name in the attribute and in the
        ''' Invoke string differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddUser(ByVal Ts As String, ByVal sc As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddUser", New Object() {Ts, sc})
            ' The boxed Boolean from the reply is unboxed; a Nothing reply yields False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddUserAsync(ByVal Ts As String, ByVal sc As String)
            Me.fbAddUserAsync(Ts, sc, Nothing)
        End Sub
        
        Public Overloads Sub fbAddUserAsync(ByVal Ts As String, ByVal sc As String, ByVal userState As Object)
            ' Delegate for fbAddUser, created once and reused.
            If (Me.fbAddUserOperationCompleted Is Nothing) Then
                Me.fbAddUserOperationCompleted = AddressOf Me.OnfbAddUserOperationCompleted
            End If
            ' Completion is reported through fbAddUserCompleted with the given userState echoed
            ' back.
            Me.InvokeAsync("fbAddUser", New Object() {Ts, sc}, Me.fbAddUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddUserCompleted(Me, New fbAddUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fbAddwebUser and fbAddRwebUser share the parameter list Ts, sCons, Wusr, Wpwd, so their
        ''' wire requests differ only in SOAPAction and the wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddwebUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddwebUser(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' Four string arguments in signature order; Wusr and Wpwd are sent as separate
            ' elements.
            Dim results() As Object = Me.Invoke("fbAddwebUser", New Object() {Ts, sCons, Wusr, Wpwd})
            ' Result is the unboxed Boolean; a Nothing reply yields False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddwebUserAsync(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbAddwebUserAsync(Ts, sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddwebUserAsync(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazily sets the delegate that routes completion to OnfbAddwebUserOperationCompleted.
            If (Me.fbAddwebUserOperationCompleted Is Nothing) Then
                Me.fbAddwebUserOperationCompleted = AddressOf Me.OnfbAddwebUserOperationCompleted
            End If
            Me.InvokeAsync("fbAddwebUser", New Object() {Ts, sCons, Wusr, Wpwd}, Me.fbAddwebUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddwebUserOperationCompleted(ByVal arg As Object)
            ' Skips building fbAddwebUserCompletedEventArgs when nobody listens to
            ' fbAddwebUserCompleted.
            If (Not (Me.fbAddwebUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddwebUserCompleted(Me, New fbAddwebUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddRwebUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddRwebUser(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' Positions must mirror the signature; Invoke pairs the array with this method's
            ' parameters by index.
            Dim results() As Object = Me.Invoke("fbAddRwebUser", New Object() {Ts, sCons, Wusr, Wpwd})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddRwebUserAsync(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbAddRwebUserAsync(Ts, sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddRwebUserAsync(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Delegate for fbAddRwebUser, created on first use.
            If (Me.fbAddRwebUserOperationCompleted Is Nothing) Then
                Me.fbAddRwebUserOperationCompleted = AddressOf Me.OnfbAddRwebUserOperationCompleted
            End If
            Me.InvokeAsync("fbAddRwebUser", New Object() {Ts, sCons, Wusr, Wpwd}, Me.fbAddRwebUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddRwebUserOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the reply and any Error are dropped here.
            If (Not (Me.fbAddRwebUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddRwebUserCompleted(Me, New fbAddRwebUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as fbUpdPwd except that the second one is named sc rather than sCons, so
        ''' the second child element is named differently in the two requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPDPWDNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPDPWDNEW(ByVal Ts As String, ByVal sc As String) As Boolean
            Dim results() As Object = Me.Invoke("fbUPDPWDNEW", New Object() {Ts, sc})
            ' Cast to Boolean; a Nothing reply becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbUPDPWDNEWAsync(ByVal Ts As String, ByVal sc As String)
            Me.fbUPDPWDNEWAsync(Ts, sc, Nothing)
        End Sub
        
        Public Overloads Sub fbUPDPWDNEWAsync(ByVal Ts As String, ByVal sc As String, ByVal userState As Object)
            ' Lazily binds the completion delegate for fbUPDPWDNEW.
            If (Me.fbUPDPWDNEWOperationCompleted Is Nothing) Then
                Me.fbUPDPWDNEWOperationCompleted = AddressOf Me.OnfbUPDPWDNEWOperationCompleted
            End If
            ' Sends Ts and sc in signature order and returns immediately.
            Me.InvokeAsync("fbUPDPWDNEW", New Object() {Ts, sc}, Me.fbUPDPWDNEWOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUPDPWDNEWOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbUPDPWDNEWCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbUPDPWDNEWCompleted(Me, New fbUPDPWDNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUpdPwd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUpdPwd(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' Two-element array Ts, sCons, serialized under those parameter names.
            Dim results() As Object = Me.Invoke("fbUpdPwd", New Object() {Ts, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbUpdPwdAsync(ByVal Ts As String, ByVal sCons As String)
            Me.fbUpdPwdAsync(Ts, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbUpdPwdAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            ' Delegate for fbUpdPwd, reused across calls once set.
            If (Me.fbUpdPwdOperationCompleted Is Nothing) Then
                Me.fbUpdPwdOperationCompleted = AddressOf Me.OnfbUpdPwdOperationCompleted
            End If
            Me.InvokeAsync("fbUpdPwd", New Object() {Ts, sCons}, Me.fbUpdPwdOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUpdPwdOperationCompleted(ByVal arg As Object)
            ' Avoids allocating fbUpdPwdCompletedEventArgs when fbUpdPwdCompleted has no handlers.
            If (Not (Me.fbUpdPwdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbUpdPwdCompleted(Me, New fbUpdPwdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet, while fvGetWEBUserXSB returns a String; its last two parameters are
        ''' named Wusr and Wpwd instead of WsName and WsPwd, so the element names on the wire differ
        ''' even though the positions match.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetWEBUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetWEBUser(ByVal sConnStr As String, ByVal sName As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Four strings in the order sConnStr, sName, Wusr, Wpwd; the order must stay aligned
            ' with the signature.
            Dim results() As Object = Me.Invoke("fvGetWEBUser", New Object() {sConnStr, sName, Wusr, Wpwd})
            ' An empty reply comes back as Nothing, not as an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetWEBUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetWEBUserAsync(sConnStr, sName, Wusr, Wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetWEBUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Creates the completion delegate for fvGetWEBUser on first use.
            If (Me.fvGetWEBUserOperationCompleted Is Nothing) Then
                Me.fvGetWEBUserOperationCompleted = AddressOf Me.OnfvGetWEBUserOperationCompleted
            End If
            Me.InvokeAsync("fvGetWEBUser", New Object() {sConnStr, sName, Wusr, Wpwd}, Me.fvGetWEBUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetWEBUserOperationCompleted(ByVal arg As Object)
            ' Raises fvGetWEBUserCompleted only when it has subscribers; otherwise the result is
            ' discarded.
            If (Not (Me.fvGetWEBUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetWEBUserCompleted(Me, New fvGetWEBUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetWEBUserXSB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetWEBUserXSB(ByVal sConnStr As String, ByVal sName As String, ByVal WsName As String, ByVal WsPwd As String) As String
            ' Arguments go as sConnStr, sName, WsName, WsPwd, matched by position to the
            ' signature.
            Dim results() As Object = Me.Invoke("fvGetWEBUserXSB", New Object() {sConnStr, sName, WsName, WsPwd})
            ' The single reply element is cast to String; a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fvGetWEBUserXSBAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards with Nothing as userState.
            Me.fvGetWEBUserXSBAsync(sConnStr, sName, WsName, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetWEBUserXSBAsync(ByVal sConnStr As String, ByVal sName As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Lazily binds the delegate that InvokeAsync calls when the fvGetWEBUserXSB reply
            ' arrives.
            If (Me.fvGetWEBUserXSBOperationCompleted Is Nothing) Then
                Me.fvGetWEBUserXSBOperationCompleted = AddressOf Me.OnfvGetWEBUserXSBOperationCompleted
            End If
            ' Returns before the reply arrives; completion runs through
            ' fvGetWEBUserXSBOperationCompleted on the captured synchronization context.
            Me.InvokeAsync("fvGetWEBUserXSB", New Object() {sConnStr, sName, WsName, WsPwd}, Me.fvGetWEBUserXSBOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
