' Client-side SOAP proxy calls for a remote service: each operation is exposed as a blocking
' function plus a pair of fire-and-forget Async overloads that end in a Completed event. The
' blocking function posts a document/literal wrapped request through the base class Invoke and
' casts the first result to a Boolean or a DataSet. The Async overloads lazily create one callback
' delegate per operation, cache it in a field, and pass it to InvokeAsync. When the call finishes,
' that callback repackages the base class completion data into an operation-specific EventArgs and
' raises the matching event, but only if a handler is attached.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService

    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Convenience overload that forwards every argument unchanged and passes Nothing as
        ''' userState. Calls started this way carry no token, so several of them in flight cannot be
        ''' told apart in the Completed handler or cancelled one by one.
        ''' </summary>
        Public Overloads Sub fbAddAdvpayAdjAsync(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbAddAdvpayAdjAsync(Billno, Det, sCons, BIlldt, Code, Brcod, Wusr, Wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState travels untouched to the completion EventArgs and identifies the call for the
        ''' base class CancelAsync. The base class rejects a non-Nothing state object that is
        ''' already in use by another outstanding call, so give each concurrent call its own object.
        ''' </summary>
        Public Overloads Sub fbAddAdvpayAdjAsync(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The delegate is built once and cached in the per-instance field, so every later call
            ' on this proxy reuses the same callback instead of allocating a new one.
            If (Me.fbAddAdvpayAdjOperationCompleted Is Nothing) Then
                Me.fbAddAdvpayAdjOperationCompleted = AddressOf Me.OnfbAddAdvpayAdjOperationCompleted
            End If
            ' InvokeAsync finds its serialization metadata by looking up the method attributed
            ' with SoapDocumentMethodAttribute whose name matches this string. The array must
            ' therefore match that method's parameters in count, order and type, or the request
            ' fails to serialize.
            Me.InvokeAsync("fbAddAdvpayAdj", New Object() {Billno, Det, sCons, BIlldt, Code, Brcod, Wusr, Wpwd}, Me.fbAddAdvpayAdjOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion callback run by the base class once the asynchronous request ends, whether it
        ''' succeeded, faulted or was cancelled. arg is the base InvokeCompletedEventArgs passed as
        ''' Object.
        ''' </summary>
        Private Sub OnfbAddAdvpayAdjOperationCompleted(ByVal arg As Object)
            ' In Visual Basic, the hidden backing field of the fbAddAdvpayAdjCompleted event is
            ' Nothing while no handler is attached. In that case the result, including any server
            ' fault in Error, is silently discarded.
            If (Not (Me.fbAddAdvpayAdjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Server exceptions are not thrown here; they arrive in Error. Cancelled and
                ' UserState are copied across so the handler can tell which call ended and how.
                RaiseEvent fbAddAdvpayAdjCompleted(Me, New fbAddAdvpayAdjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a document/literal request with the SOAP action given in the attribute. Wrapped
        ''' style puts the parameters inside an element named after the operation, each named after
        ''' its parameter, so renaming a parameter changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddAdvRctAdj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddAdvRctAdj(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' Blocks the calling thread until the response arrives. A server fault surfaces as an
            ' exception from Invoke instead of a False return.
            Dim results() As Object = Me.Invoke("fbAddAdvRctAdj", New Object() {Billno, Det, sCons, BIlldt, Code, Brcod, Wusr, Wpwd})
            ' results holds the deserialized return value first. Element 0 is the Boolean the
            ' server returned for the operation.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Same forwarding pattern as fbAddAdvpayAdjAsync: forwards the same eight string arguments
        ''' with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fbAddAdvRctAdjAsync(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fbAddAdvRctAdjAsync(Billno, Det, sCons, BIlldt, Code, Brcod, Wusr, Wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Pairs with the fbAddAdvRctAdj function above, which supplies the SOAP metadata
        ''' InvokeAsync needs for this operation name.
        ''' </summary>
        Public Overloads Sub fbAddAdvRctAdjAsync(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fbAddAdvRctAdjOperationCompleted Is Nothing) Then
                Me.fbAddAdvRctAdjOperationCompleted = AddressOf Me.OnfbAddAdvRctAdjOperationCompleted
            End If
            ' The argument order here mirrors the fbAddAdvRctAdj signature exactly; both must
            ' change together.
            Me.InvokeAsync("fbAddAdvRctAdj", New Object() {Billno, Det, sCons, BIlldt, Code, Brcod, Wusr, Wpwd}, Me.fbAddAdvRctAdjOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises fbAddAdvRctAdjCompleted only when a handler is attached, wrapping the base
        ''' result, error, cancel flag and state.
        ''' </summary>
        Private Sub OnfbAddAdvRctAdjOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddAdvRctAdjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddAdvRctAdjCompleted(Me, New fbAddAdvRctAdjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Report query that returns a DataSet. DVn is a Double and is serialized as an XML double,
        ''' so a whole-number identifier such as 1250 goes out as 1250.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_TRct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RPT_TRct(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("RPT_TRct", New Object() {sCons, DVn, brcod, Wsname, Wpwd})
            ' The DataSet is rebuilt from the response XML. If the server returns no dataset
            ' element, the cast yields Nothing rather than an empty DataSet.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards to the stateful overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RPT_TRctAsync(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String)
            Me.RPT_TRctAsync(sCons, DVn, brcod, Wsname, Wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily wires OnRPT_TRctOperationCompleted, then queues the report request without
        ''' blocking the caller.
        ''' </summary>
        Public Overloads Sub RPT_TRctAsync(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.RPT_TRctOperationCompleted Is Nothing) Then
                Me.RPT_TRctOperationCompleted = AddressOf Me.OnRPT_TRctOperationCompleted
            End If
            ' The five-element array must follow the RPT_TRct signature order: sCons, DVn, brcod,
            ' Wsname, Wpwd.
            Me.InvokeAsync("RPT_TRct", New Object() {sCons, DVn, brcod, Wsname, Wpwd}, Me.RPT_TRctOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion handler for the report call. The DataSet result reaches subscribers through
        ''' RPT_TRctCompletedEventArgs and is dropped if nobody subscribed.
        ''' </summary>
        Private Sub OnRPT_TRctOperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_TRctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RPT_TRctCompleted(Me, New RPT_TRctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same five-parameter report shape as RPT_TRct. The Double argument is named ID here, and
        ''' that name becomes its XML element name in the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_GRN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RPT_GRN(ByVal sCons As String, ByVal ID As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Blocking call; the DataSet arrives as the first and only result element.
            Dim results() As Object = Me.Invoke("RPT_GRN", New Object() {sCons, ID, brcod, Wsname, Wpwd})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub RPT_GRNAsync(ByVal sCons As String, ByVal ID As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String)
            Me.RPT_GRNAsync(sCons, ID, brcod, Wsname, Wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Queues RPT_GRN asynchronously through the lazily cached RPT_GRNOperationCompleted
        ''' delegate.
        ''' </summary>
        Public Overloads Sub RPT_GRNAsync(ByVal sCons As String, ByVal ID As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.RPT_GRNOperationCompleted Is Nothing) Then
                Me.RPT_GRNOperationCompleted = AddressOf Me.OnRPT_GRNOperationCompleted
            End If
            Me.InvokeAsync("RPT_GRN", New Object() {sCons, ID, brcod, Wsname, Wpwd}, Me.RPT_GRNOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises RPT_GRNCompleted with the base completion data when at least one handler is
        ''' attached.
        ''' </summary>
        Private Sub OnRPT_GRNOperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_GRNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RPT_GRNCompleted(Me, New RPT_GRNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Third report query with the same argument layout as RPT_TRct, including the DVn element
        ''' name, but a different SOAP action and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_TPRETDET", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RPT_TPRETDET(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String) As System.Data.DataSet
            ' A server fault here throws from Invoke, while the Async path reports it through the
            ' event's Error property.
            Dim results() As Object = Me.Invoke("RPT_TPRETDET", New Object() {sCons, DVn, brcod, Wsname, Wpwd})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub RPT_TPRETDETAsync(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String)
            Me.RPT_TPRETDETAsync(sCons, DVn, brcod, Wsname, Wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily caches OnRPT_TPRETDETOperationCompleted, then posts the request on the
        ''' asynchronous path.
        ''' </summary>
        Public Overloads Sub RPT_TPRETDETAsync(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.RPT_TPRETDETOperationCompleted Is Nothing) Then
                Me.RPT_TPRETDETOperationCompleted = AddressOf Me.OnRPT_TPRETDETOperationCompleted
            End If
            Me.InvokeAsync("RPT_TPRETDET", New Object() {sCons, DVn, brcod, Wsname, Wpwd}, Me.RPT_TPRETDETOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion hook for RPT_TPRETDET; with no subscriber, the result and any error are not
        ''' observed.
        ''' </summary>
        Private Sub OnRPT_TPRETDETOperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_TPRETDETCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RPT_TPRETDETCompleted(Me, New RPT_TPRETDETCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Four-string save operation returning the server's Boolean outcome. Its third parameter
        ''' is named s, unlike the sCons used by fbAddSV and fbAddSeVou, so its XML element name
        ''' differs too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSRV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddSRV(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String) As Boolean
            ' Argument order Ts, Det, s, Comp must match the signature above, because Invoke pairs
            ' array slots with parameters by position.
            Dim results() As Object = Me.Invoke("fbAddSRV", New Object() {Ts, Det, s, Comp})
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub fbAddSRVAsync(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String)
            Me.fbAddSRVAsync(Ts, Det, s, Comp, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily creates the completion delegate for fbAddSRV and starts the request without
        ''' blocking.
        ''' </summary>
        Public Overloads Sub fbAddSRVAsync(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddSRVOperationCompleted Is Nothing) Then
                Me.fbAddSRVOperationCompleted = AddressOf Me.OnfbAddSRVOperationCompleted
            End If
            Me.InvokeAsync("fbAddSRV", New Object() {Ts, Det, s, Comp}, Me.fbAddSRVOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises fbAddSRVCompleted only when a handler is subscribed.
        ''' </summary>
        Private Sub OnfbAddSRVOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddSRVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddSRVCompleted(Me, New fbAddSRVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same four-string shape and Boolean result as fbAddSRV, including the parameter named s,
        ''' but sent under the fbAddRevou operation and action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddRevou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddRevou(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddRevou", New Object() {Ts, Det, s, Comp})
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub fbAddRevouAsync(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String)
            Me.fbAddRevouAsync(Ts, Det, s, Comp, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own cached delegate field, so completions of fbAddRevou and fbAddSRV never
        ''' cross even when both run at once on one proxy.
        ''' </summary>
        Public Overloads Sub fbAddRevouAsync(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddRevouOperationCompleted Is Nothing) Then
                Me.fbAddRevouOperationCompleted = AddressOf Me.OnfbAddRevouOperationCompleted
            End If
            Me.InvokeAsync("fbAddRevou", New Object() {Ts, Det, s, Comp}, Me.fbAddRevouOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the base completion data into fbAddRevouCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnfbAddRevouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddRevouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddRevouCompleted(Me, New fbAddRevouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Four-string Boolean save where the third element is named sCons, not s, so a server
        ''' expecting s would not receive this value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddSV(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddSV", New Object() {Ts, Det, sCons, Comp})
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub fbAddSVAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddSVAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily wires OnfbAddSVOperationCompleted and posts the call asynchronously.
        ''' </summary>
        Public Overloads Sub fbAddSVAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddSVOperationCompleted Is Nothing) Then
                Me.fbAddSVOperationCompleted = AddressOf Me.OnfbAddSVOperationCompleted
            End If
            Me.InvokeAsync("fbAddSV", New Object() {Ts, Det, sCons, Comp}, Me.fbAddSVOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises fbAddSVCompleted with the result, error, cancel flag and userState when a handler
        ''' is attached.
        ''' </summary>
        Private Sub OnfbAddSVOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddSVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddSVCompleted(Me, New fbAddSVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Another four-string Boolean save using sCons as the third element name, sent under the
        ''' fbAddSeVou action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSeVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddSeVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
            Dim results() As Object = Me.Invoke("fbAddSeVou", New Object() {Ts, Det, sCons, Comp})
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub fbAddSeVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String)
            Me.fbAddSeVouAsync(Ts, Det, sCons, Comp, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy delegate caching and asynchronous dispatch as the other save operations, keyed
        ''' to the fbAddSeVou name.
        ''' </summary>
        Public Overloads Sub fbAddSeVouAsync(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal userState As Object)
            If (Me.fbAddSeVouOperationCompleted Is Nothing) Then
                Me.fbAddSeVouOperationCompleted = AddressOf Me.OnfbAddSeVouOperationCompleted
            End If
            Me.InvokeAsync("fbAddSeVou", New Object() {Ts, Det, sCons, Comp}, Me.fbAddSeVouOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion callback for fbAddSeVou; the outcome is lost when no handler is attached.
        ''' </summary>
        Private Sub OnfbAddSeVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddSeVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddSeVouCompleted(Me, New fbAddSeVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Eighteen-argument save with mixed types. Bdate is serialized as an XML dateTime, Sn and
        ''' COASN as integers, and the amount and identifier fields as doubles. Fractional amounts
        ''' such as 12.5 keep binary double precision on the wire, not decimal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddHashcol", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddHashcol(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal COAVTYP As String, ByVal COAVN As Double, ByVal COASN As Integer, ByVal coacid As Double, ByVal cobrid As Double) As Boolean
            ' The array order must match the signature exactly. Swapping two Double slots, for
            ' example Dc and Dr, still serializes without error but sends the values under each
            ' other's element names.
            Dim results() As Object = Me.Invoke("fbAddHashcol", New Object() {Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, COAVTYP, COAVN, COASN, coacid, cobrid})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Forwards all eighteen arguments unchanged with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fbAddHashcolAsync(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal COAVTYP As String, ByVal COAVN As Double, ByVal COASN As Integer, ByVal coacid As Double, ByVal cobrid As Double)
            Me.fbAddHashcolAsync(Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, COAVTYP, COAVN, COASN, coacid, cobrid, Nothing)
        End Sub

        ''' <summary>
        ''' Stateful overload; its argument list and the array below must stay in step with
        ''' fbAddHashcol whenever a parameter is added or reordered.
        ''' </summary>
        Public Overloads Sub fbAddHashcolAsync(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal COAVTYP As String, ByVal COAVN As Double, ByVal COASN As Integer, ByVal coacid As Double, ByVal cobrid As Double, ByVal userState As Object)
            If (Me.fbAddHashcolOperationCompleted Is Nothing) Then
                Me.fbAddHashcolOperationCompleted = AddressOf Me.OnfbAddHashcolOperationCompleted
            End If
            ' Queues the request through the lazily cached fbAddHashcolOperationCompleted
            ' delegate.
            Me.InvokeAsync("fbAddHashcol", New Object() {Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, COAVTYP, COAVN, COASN, coacid, cobrid}, Me.fbAddHashcolOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises fbAddHashcolCompleted only when subscribed; the Boolean result and any fault
        ''' travel in the EventArgs.
        ''' </summary>
        Private Sub OnfbAddHashcolOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddHashcolCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddHashcolCompleted(Me, New fbAddHashcolCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sixteen-argument variant. The first thirteen parameters match fbAddHashcol, while the
        ''' last three are bc, Acid and Brid instead of the five COA-prefixed and branch fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMHashcol", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddMHashcol(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double) As Boolean
            ' Positional array: element 13 is bc, 14 is Acid and 15 is Brid, matching the
            ' signature order.
            Dim results() As Object = Me.Invoke("fbAddMHashcol", New Object() {Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid})
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub fbAddMHashcolAsync(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double)
            Me.fbAddMHashcolAsync(Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid, Nothing)
        End Sub

        ''' <summary>
        ''' Stateful async overload for fbAddMHashcol with its own cached completion delegate.
        ''' </summary>
        Public Overloads Sub fbAddMHashcolAsync(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal userState As Object)
            If (Me.fbAddMHashcolOperationCompleted Is Nothing) Then
                Me.fbAddMHashcolOperationCompleted = AddressOf Me.OnfbAddMHashcolOperationCompleted
            End If
            Me.InvokeAsync("fbAddMHashcol", New Object() {Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid}, Me.fbAddMHashcolOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps completion data into fbAddMHashcolCompletedEventArgs when a handler is attached.
        ''' </summary>
        Private Sub OnfbAddMHashcolOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddMHashcolCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddMHashcolCompleted(Me, New fbAddMHashcolCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Nineteen-argument variant: the sixteen fbAddMHashcol parameters in the same order,
        ''' followed by Avtyp, Avn and Aslno.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddMHashcolZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fbAddMHashcolZENNOMEX(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Aslno As Integer) As Boolean
            ' The three trailing elements sit at array indexes 16 to 18 and must stay after Brid
            ' to line up with the signature.
            Dim results() As Object = Me.Invoke("fbAddMHashcolZENNOMEX", New Object() {Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid, Avtyp, Avn, Aslno})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Forwards all nineteen arguments with a Nothing userState.
        ''' </summary>
        Public Overloads Sub fbAddMHashcolZENNOMEXAsync(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Aslno As Integer)
            Me.fbAddMHashcolZENNOMEXAsync(Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid, Avtyp, Avn, Aslno, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the completion delegate on first use, then posts the nineteen-element request
        ''' asynchronously. The outcome is delivered through
        ''' OnfbAddMHashcolZENNOMEXOperationCompleted.
        ''' </summary>
        Public Overloads Sub fbAddMHashcolZENNOMEXAsync(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String, ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String, ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Aslno As Integer, ByVal userState As Object)
            If (Me.fbAddMHashcolZENNOMEXOperationCompleted Is Nothing) Then
                Me.fbAddMHashcolZENNOMEXOperationCompleted = AddressOf Me.OnfbAddMHashcolZENNOMEXOperationCompleted
            End If
            Me.InvokeAsync("fbAddMHashcolZENNOMEX", New Object() {Vtyp, sCons, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid, Avtyp, Avn, Aslno}, Me.fbAddMHashcolZENNOMEXOperationCompleted, userState)
        End Sub

    End Class

End Namespace
