' Wraps calls to a remote SOAP service, one group of members per remote operation. Each
' synchronous function packs its arguments into an object array in parameter order, passes it to
' Invoke under the operation's name and casts the first result element to the declared return
' type. Each short Async overload forwards to a longer one with a Nothing user state. The longer
' one creates the operation's completion delegate on first use, stores it in an instance field for
' reuse and starts InvokeAsync. When the call ends, a private handler turns the generic completion
' arguments into the operation's own event-args type and raises its Completed event.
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
        ''' Document/literal, wrapped style: the arguments are sent as child elements of one element
        ''' named after the operation and are not SOAP-encoded, so their element names and order
        ''' must match the service's description.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProRct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProRct(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke finds this method's serialization metadata from the name given as a string,
            ' so renaming the function without changing the string breaks the call. A SOAP fault
            ' or a transport failure surfaces as an exception here rather than as a return value.
            Dim results() As Object = Me.Invoke("fvGetProRct", New Object() {Scon, Pmcod, wusr, wpwd})
            ' Element zero of the results array holds the return value. The CType cast depends on
            ' the deserializer having built a DataSet from the response.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as the user state. Callers that run several calls of this operation at
        ''' once and need to tell their results apart should use the overload that takes a state.
        ''' </summary>
        Public Overloads Sub fvGetProRctAsync(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProRctAsync(Scon, Pmcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is carried through InvokeAsync and handed back in the completed event args, so
        ''' a caller can match each completion to its request. It is also the key used to cancel a
        ''' pending call.
        ''' </summary>
        Public Overloads Sub fvGetProRctAsync(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is built once and kept in a field, so later calls reuse the same
            ' callback instead of allocating a new one each time.
            If (Me.fvGetProRctOperationCompleted Is Nothing) Then
                Me.fvGetProRctOperationCompleted = AddressOf Me.OnfvGetProRctOperationCompleted
            End If
            ' Returns as soon as the request has been started. The result arrives only through the
            ' completion callback and the fvGetProRctCompleted event, not as a return value here.
            Me.InvokeAsync("fvGetProRct", New Object() {Scon, Pmcod, wusr, wpwd}, Me.fvGetProRctOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProRctOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field, so no event-args object is built when nothing is
            ' listening. A completion with no subscriber is simply dropped, including any error it
            ' carried.
            If (Not (Me.fvGetProRctCompletedEvent) Is Nothing) Then
                ' The callback is declared with an Object parameter to fit the delegate shape, so
                ' the argument is cast back to the completion type supplied by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on the raw results array, the error, the cancelled flag and the user
                ' state unchanged. The typed event-args class is what reads the DataSet out of the
                ' results.
                RaiseEvent fvGetProRctCompleted(Me, New fvGetProRctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding style as the other operations. This one takes seven string arguments, and
        ''' the two date-like values are sent as plain strings with no formatting or checking on the
        ''' client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProTra", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProTra(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Pmcod As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The arguments go into the array in the same order as the declared parameters.
            ' Swapping two of them, for instance the two date strings, would send each value under
            ' the wrong element without any compile-time error.
            Dim results() As Object = Me.Invoke("fvGetProTra", New Object() {Scon, Dtfr, Dtto, Pmcod, Brcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards every argument unchanged and adds Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetProTraAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Pmcod As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProTraAsync(Scon, Dtfr, Dtto, Pmcod, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the pattern of the other asynchronous starters: create the completion delegate on
        ''' first use, then hand arguments, delegate and state to InvokeAsync.
        ''' </summary>
        Public Overloads Sub fvGetProTraAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Pmcod As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProTraOperationCompleted Is Nothing) Then
                Me.fvGetProTraOperationCompleted = AddressOf Me.OnfvGetProTraOperationCompleted
            End If
            ' The array built here must match the synchronous call's array element for element, or
            ' the asynchronous path would send a different request than the blocking one.
            Me.InvokeAsync("fvGetProTra", New Object() {Scon, Dtfr, Dtto, Pmcod, Brcod, wusr, wpwd}, Me.fvGetProTraOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProTraOperationCompleted(ByVal arg As Object)
            ' The handler raises the event only when it has at least one subscriber.
            If (Not (Me.fvGetProTraCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array goes to the typed args without being unpacked, so Results(0)
                ' inside it is still the DataSet returned by the service.
                RaiseEvent fvGetProTraCompleted(Me, New fvGetProTraCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four-argument operation; the second argument is sent as the element named Proc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMasterlist", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMasterlist(ByVal Scon As String, ByVal Proc As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The operation name string and the method name must stay identical for Invoke to find
            ' the right metadata.
            Dim results() As Object = Me.Invoke("fvGetMasterlist", New Object() {Scon, Proc, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub fvGetMasterlistAsync(ByVal Scon As String, ByVal Proc As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetMasterlistAsync(Scon, Proc, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The OperationCompleted field is created lazily, so it stays Nothing until the first
        ''' asynchronous call of this operation.
        ''' </summary>
        Public Overloads Sub fvGetMasterlistAsync(ByVal Scon As String, ByVal Proc As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetMasterlistOperationCompleted Is Nothing) Then
                Me.fvGetMasterlistOperationCompleted = AddressOf Me.OnfvGetMasterlistOperationCompleted
            End If
            ' InvokeAsync takes the same argument array as the blocking call, plus the callback
            ' and the user state.
            Me.InvokeAsync("fvGetMasterlist", New Object() {Scon, Proc, wusr, wpwd}, Me.fvGetMasterlistOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called with the completion information once the request ends, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnfvGetMasterlistOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetMasterlistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the operation-specific args and raises fvGetMasterlistCompleted with this
                ' client as the sender.
                RaiseEvent fvGetMasterlistCompleted(Me, New fvGetMasterlistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends five arguments: the Scon value, Lis, Opt and the two credential strings, in that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProductlist", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProductlist(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The blocking call; its result is cast to a DataSet in the next statement.
            Dim results() As Object = Me.Invoke("fvGetProductlist", New Object() {Scon, Lis, Opt, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing for userState and otherwise passes every argument through.
        ''' </summary>
        Public Overloads Sub fvGetProductlistAsync(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProductlistAsync(Scon, Lis, Opt, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without waiting; the DataSet comes back in fvGetProductlistCompleted.
        ''' </summary>
        Public Overloads Sub fvGetProductlistAsync(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProductlistOperationCompleted Is Nothing) Then
                Me.fvGetProductlistOperationCompleted = AddressOf Me.OnfvGetProductlistOperationCompleted
            End If
            ' The argument order here mirrors the synchronous version exactly.
            Me.InvokeAsync("fvGetProductlist", New Object() {Scon, Lis, Opt, wusr, wpwd}, Me.fvGetProductlistOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProductlistOperationCompleted(ByVal arg As Object)
            ' A missing subscriber means the finished call leaves no trace on the client.
            If (Not (Me.fvGetProductlistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancelled flags are passed on as well, so subscribers should check
                ' them before reading the result.
                RaiseEvent fvGetProductlistCompleted(Me, New fvGetProductlistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parameters as fvGetProductlist but calls a separate remote operation
        ''' under its own action and name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProductlistCRYCRE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProductlistCRYCRE(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The operation name here carries the CRYCRE suffix, which must match both the method
            ' name and the server-side operation.
            Dim results() As Object = Me.Invoke("fvGetProductlistCRYCRE", New Object() {Scon, Lis, Opt, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the state-taking overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetProductlistCRYCREAsync(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetProductlistCRYCREAsync(Scon, Lis, Opt, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps its own completion delegate field, separate from fvGetProductlist's, so the two
        ''' operations never share a callback.
        ''' </summary>
        Public Overloads Sub fvGetProductlistCRYCREAsync(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetProductlistCRYCREOperationCompleted Is Nothing) Then
                Me.fvGetProductlistCRYCREOperationCompleted = AddressOf Me.OnfvGetProductlistCRYCREOperationCompleted
            End If
            ' Starts the asynchronous request. Completion is reported only through
            ' fvGetProductlistCRYCRECompleted.
            Me.InvokeAsync("fvGetProductlistCRYCRE", New Object() {Scon, Lis, Opt, wusr, wpwd}, Me.fvGetProductlistCRYCREOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetProductlistCRYCREOperationCompleted(ByVal arg As Object)
            ' Same subscriber check as the other handlers.
            If (Not (Me.fvGetProductlistCRYCRECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw results, error, cancelled flag and state to the typed args for
                ' this operation.
                RaiseEvent fvGetProductlistCRYCRECompleted(Me, New fvGetProductlistCRYCRECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The smallest request shape in this group: only the Scon value and the two credential
        ''' strings are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSubgroupLIst", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSubgroupLIst(ByVal Scon As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The name keeps its mixed-case spelling, and Invoke matches it exactly against the
            ' method name, so it must not be retyped differently.
            Dim results() As Object = Me.Invoke("fvGetSubgroupLIst", New Object() {Scon, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetSubgroupLIstAsync(ByVal Scon As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fvGetSubgroupLIstAsync(Scon, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnfvGetSubgroupLIstOperationCompleted as the completion callback.
        ''' </summary>
        Public Overloads Sub fvGetSubgroupLIstAsync(ByVal Scon As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetSubgroupLIstOperationCompleted Is Nothing) Then
                Me.fvGetSubgroupLIstOperationCompleted = AddressOf Me.OnfvGetSubgroupLIstOperationCompleted
            End If
            ' The three-element argument array matches the synchronous call.
            Me.InvokeAsync("fvGetSubgroupLIst", New Object() {Scon, wusr, wpwd}, Me.fvGetSubgroupLIstOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSubgroupLIstOperationCompleted(ByVal arg As Object)
            ' Raises the event only when someone is listening.
            If (Not (Me.fvGetSubgroupLIstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the results, error, cancellation flag and user state
                ' unchanged.
                RaiseEvent fvGetSubgroupLIstCompleted(Me, New fvGetSubgroupLIstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here that returns a Boolean instead of a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUpdStock", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUpdStock(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
            ' The request carries Ts, sCons and the two credential strings, in that order.
            Dim results() As Object = Me.Invoke("fbUpdStock", New Object() {Ts, sCons, wusr, wpwd})
            ' Results(0) is unboxed to Boolean. A response value that cannot convert would raise
            ' an exception here rather than produce False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fbUpdStockAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbUpdStockAsync(Ts, sCons, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Boolean outcome of the asynchronous form is delivered through fbUpdStockCompleted,
        ''' not returned by this Sub.
        ''' </summary>
        Public Overloads Sub fbUpdStockAsync(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbUpdStockOperationCompleted Is Nothing) Then
                Me.fbUpdStockOperationCompleted = AddressOf Me.OnfbUpdStockOperationCompleted
            End If
            ' Starts the request with the same four arguments as the blocking version.
            Me.InvokeAsync("fbUpdStock", New Object() {Ts, sCons, wusr, wpwd}, Me.fbUpdStockOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbUpdStockOperationCompleted(ByVal arg As Object)
            ' Completion without subscribers is ignored.
            If (Not (Me.fbUpdStockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion into fbUpdStockCompletedEventArgs, which reads the Boolean
                ' from the results array.
                RaiseEvent fbUpdStockCompleted(Me, New fbUpdStockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only two arguments and, unlike most operations here, sends no credential strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBarcodeFORM", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBarcodeFORM(ByVal sCons As String, ByVal sCode As String) As System.Data.DataSet
            ' Two-element argument array: sCons, then sCode.
            Dim results() As Object = Me.Invoke("fvGetBarcodeFORM", New Object() {sCons, sCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeFORMAsync(ByVal sCons As String, ByVal sCode As String)
            Me.fvGetBarcodeFORMAsync(sCons, sCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeFORMAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            If (Me.fvGetBarcodeFORMOperationCompleted Is Nothing) Then
                Me.fvGetBarcodeFORMOperationCompleted = AddressOf Me.OnfvGetBarcodeFORMOperationCompleted
            End If
            ' The asynchronous request uses the same two arguments as the synchronous one.
            Me.InvokeAsync("fvGetBarcodeFORM", New Object() {sCons, sCode}, Me.fvGetBarcodeFORMOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBarcodeFORMOperationCompleted(ByVal arg As Object)
            ' Subscriber check before any args object is built.
            If (Not (Me.fvGetBarcodeFORMCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetBarcodeFORMCompleted with this client as the sender.
                RaiseEvent fvGetBarcodeFORMCompleted(Me, New fvGetBarcodeFORMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-argument operation; the second value goes out under the element name BRCOD.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMINUS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMINUS(ByVal sCons As String, ByVal BRCOD As String) As System.Data.DataSet
            ' Sends sCons and BRCOD, then casts the first result to a DataSet.
            Dim results() As Object = Me.Invoke("fvGetMINUS", New Object() {sCons, BRCOD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetMINUSAsync(ByVal sCons As String, ByVal BRCOD As String)
            Me.fvGetMINUSAsync(sCons, BRCOD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own lazily created delegate field, like every other operation.
        ''' </summary>
        Public Overloads Sub fvGetMINUSAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal userState As Object)
            If (Me.fvGetMINUSOperationCompleted Is Nothing) Then
                Me.fvGetMINUSOperationCompleted = AddressOf Me.OnfvGetMINUSOperationCompleted
            End If
            ' Starts the request; the result arrives in fvGetMINUSCompleted.
            Me.InvokeAsync("fvGetMINUS", New Object() {sCons, BRCOD}, Me.fvGetMINUSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMINUSOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.fvGetMINUSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion details straight into the typed event args.
                RaiseEvent fvGetMINUSCompleted(Me, New fvGetMINUSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes types in the request: Col is an Integer and is serialized as a number, while the
        ''' other five arguments are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBarcodeFORMtypcol", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBarcodeFORMtypcol(ByVal sCons As String, ByVal sCode As String, ByVal Typ As String, ByVal Col As Integer, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Col is boxed into the Object array, and the serializer sends it using the declared
            ' Integer type from the method signature.
            Dim results() As Object = Me.Invoke("fvGetBarcodeFORMtypcol", New Object() {sCons, sCode, Typ, Col, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that supplies Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeFORMtypcolAsync(ByVal sCons As String, ByVal sCode As String, ByVal Typ As String, ByVal Col As Integer, ByVal Usr As String, ByVal Pwd As String)
            Me.fvGetBarcodeFORMtypcolAsync(sCons, sCode, Typ, Col, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and takes the same six arguments as the synchronous form.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeFORMtypcolAsync(ByVal sCons As String, ByVal sCode As String, ByVal Typ As String, ByVal Col As Integer, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fvGetBarcodeFORMtypcolOperationCompleted Is Nothing) Then
                Me.fvGetBarcodeFORMtypcolOperationCompleted = AddressOf Me.OnfvGetBarcodeFORMtypcolOperationCompleted
            End If
            ' The argument order must match the synchronous call, with Col fourth.
            Me.InvokeAsync("fvGetBarcodeFORMtypcol", New Object() {sCons, sCode, Typ, Col, Usr, Pwd}, Me.fvGetBarcodeFORMtypcolOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBarcodeFORMtypcolOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when no handler is attached.
            If (Not (Me.fvGetBarcodeFORMtypcolCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the operation's Completed event with the raw results array.
                RaiseEvent fvGetBarcodeFORMtypcolCompleted(Me, New fvGetBarcodeFORMtypcolCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only sCons and the Usr and Pwd strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBarcodeFORMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBarcodeFORMS(ByVal sCons As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Three-element argument array, followed by a DataSet cast of the first result.
            Dim results() As Object = Me.Invoke("fvGetBarcodeFORMS", New Object() {sCons, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeFORMSAsync(ByVal sCons As String, ByVal Usr As String, ByVal Pwd As String)
            Me.fvGetBarcodeFORMSAsync(sCons, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the completion handler before starting the call.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeFORMSAsync(ByVal sCons As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fvGetBarcodeFORMSOperationCompleted Is Nothing) Then
                Me.fvGetBarcodeFORMSOperationCompleted = AddressOf Me.OnfvGetBarcodeFORMSOperationCompleted
            End If
            ' Starts the asynchronous request.
            Me.InvokeAsync("fvGetBarcodeFORMS", New Object() {sCons, Usr, Pwd}, Me.fvGetBarcodeFORMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBarcodeFORMSOperationCompleted(ByVal arg As Object)
            ' Skips the event when nothing has subscribed.
            If (Not (Me.fvGetBarcodeFORMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion on as fvGetBarcodeFORMSCompletedEventArgs.
                RaiseEvent fvGetBarcodeFORMSCompleted(Me, New fvGetBarcodeFORMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four arguments: sCons, sCode, then the Usr and Pwd strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBarcodeCOLUMNS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBarcodeCOLUMNS(ByVal sCons As String, ByVal sCode As String, ByVal Usr As String, ByVal Pwd As String) As System.Data.DataSet
            ' Blocking call followed by a DataSet cast of element zero.
            Dim results() As Object = Me.Invoke("fvGetBarcodeCOLUMNS", New Object() {sCons, sCode, Usr, Pwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeCOLUMNSAsync(ByVal sCons As String, ByVal sCode As String, ByVal Usr As String, ByVal Pwd As String)
            Me.fvGetBarcodeCOLUMNSAsync(sCons, sCode, Usr, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the completion delegate, then starts the request.
        ''' </summary>
        Public Overloads Sub fvGetBarcodeCOLUMNSAsync(ByVal sCons As String, ByVal sCode As String, ByVal Usr As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.fvGetBarcodeCOLUMNSOperationCompleted Is Nothing) Then
                Me.fvGetBarcodeCOLUMNSOperationCompleted = AddressOf Me.OnfvGetBarcodeCOLUMNSOperationCompleted
            End If
            ' The asynchronous request uses the same argument array as the synchronous one.
            Me.InvokeAsync("fvGetBarcodeCOLUMNS", New Object() {sCons, sCode, Usr, Pwd}, Me.fvGetBarcodeCOLUMNSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBarcodeCOLUMNSOperationCompleted(ByVal arg As Object)
            ' Subscriber check as in the other handlers.
            If (Not (Me.fvGetBarcodeCOLUMNSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetBarcodeCOLUMNSCompleted with the raw completion details.
                RaiseEvent fvGetBarcodeCOLUMNSCompleted(Me, New fvGetBarcodeCOLUMNSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation with a ByRef parameter. Ts goes out in the request and its value from
        ''' the response is written back to the caller's variable. Decpos and Incl are Integers; the
        ''' other ten arguments are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateBill(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The request holds twelve elements, with Ts first. Because Ts is ByRef, the response
            ' carries its new value as an extra result element.
            Dim results() As Object = Me.Invoke("fsUpdateBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, wusr, wpwd})
            ' Results(1) holds the value returned for Ts. It is copied back to the caller before
            ' returning, so the caller's variable changes even though the function's own result is
            ' a separate string.
            Ts = CType(results(1),String)
            ' Element zero is the operation's string return value, which is distinct from the
            ' updated Ts.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Ts is ByVal in the asynchronous forms, so the caller's variable is never updated. The
        ''' returned Ts exists only in the completion's results array.
        ''' </summary>
        Public Overloads Sub fsUpdateBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fsUpdateBillAsync(Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same twelve arguments as the synchronous call, plus the user state used to
        ''' match the completion to this request.
        ''' </summary>
        Public Overloads Sub fsUpdateBillAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The completion delegate field is filled on first use, as for the other operations.
            If (Me.fsUpdateBillOperationCompleted Is Nothing) Then
                Me.fsUpdateBillOperationCompleted = AddressOf Me.OnfsUpdateBillOperationCompleted
            End If
            ' Starts the request. The return value and the updated Ts both arrive only in the
            ' results array passed to the completion callback.
            Me.InvokeAsync("fsUpdateBill", New Object() {Ts, sCons, DT, Usr, Decpos, acpro, acebasepro, Incl, Orddet, Paydet, wusr, wpwd}, Me.fsUpdateBillOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
