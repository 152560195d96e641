' Client-side proxy operations that send SOAP requests to a remote service and return its results
' as DataSets, Short values or nothing at all. Each operation comes as a group of members. A
' blocking function calls Invoke with the operation name and an argument array. An async overload
' without userState forwards Nothing. The async overload with userState creates a completion
' callback on first use, stores it in a field and starts InvokeAsync. A private handler then turns
' the completion into a typed Completed event. The groups share no state except each one's own
' stored callback and event, so they can be called in any order and any number of times.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion handler for the fvGetFLASHBILLITEM operation. InvokeAsync calls it through
        ''' the stored callback delegate once the request has finished, failed or been cancelled.
        ''' </summary>
        Private Sub OnfvGetFLASHBILLITEMOperationCompleted(ByVal arg As Object)
            ' fvGetFLASHBILLITEMCompletedEvent is the backing delegate that VB creates for the
            ' fvGetFLASHBILLITEMCompleted event. It is Nothing when no handler is attached, and in
            ' that case the result is dropped without any notice.
            If (Not (Me.fvGetFLASHBILLITEMCompletedEvent) Is Nothing) Then
                ' The argument comes in as Object because the callback is a SendOrPostCallback.
                ' The cast only succeeds for the InvokeCompletedEventArgs that the protocol base
                ' class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args. A failed call therefore still raises the event, with Error set rather than
                ' thrown.
                RaiseEvent fvGetFLASHBILLITEMCompleted(Me, New fvGetFLASHBILLITEMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProGp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProGp(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke finds this method's SOAP metadata by the name string and matches the array to
            ' the declared parameters by position. The name must match this method exactly, and
            ' the array must follow the order Scon, Dtfr, Dtto, Brcod, Opt, wusr, wpwd. A fault
            ' from the service is thrown here as an exception.
            Dim results() As Object = Me.Invoke("fvGetProGp", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, wusr, wpwd})
            ' Element 0 of the results array holds the single return value. CType leaves a Nothing
            ' result as Nothing instead of failing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetProGpAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Passes Nothing as userState, so a completed handler cannot tell this call apart from
            ' other calls made the same way.
            Me.fvGetProGpAsync(Scon, Dtfr, Dtto, Brcod, Opt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetProGpAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback delegate is built only on the first async call and then kept in the
            ' field. Every later fvGetProGp async call reuses that same delegate.
            If (Me.fvGetProGpOperationCompleted Is Nothing) Then
                Me.fvGetProGpOperationCompleted = AddressOf Me.OnfvGetProGpOperationCompleted
            End If
            ' Returns at once without waiting for the reply. The outcome arrives only through
            ' OnfvGetProGpOperationCompleted, with userState handed back unchanged.
            Me.InvokeAsync("fvGetProGp", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, wusr, wpwd}, Me.fvGetProGpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetProGp. It runs only through the delegate stored above, never
        ''' directly.
        ''' </summary>
        Private Sub OnfvGetProGpOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the fetched DataSet or the error is discarded without
            ' any notice.
            If (Not (Me.fvGetProGpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw Results array in fvGetProGpCompletedEventArgs, which carries the
                ' reply to the handlers.
                RaiseEvent fvGetProGpCompleted(Me, New fvGetProGpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBILLIWSEGP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBILLIWSEGP(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The argument list has the same shape as fvGetProGp, including the Integer Opt. Only
            ' the operation name differs, and that name alone decides which remote operation runs.
            Dim results() As Object = Me.Invoke("fvGetBILLIWSEGP", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, wusr, wpwd})
            ' The reply is unwrapped the same way as the other DataSet operations, taking the
            ' first element of the results array.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBILLIWSEGPAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload that adds a Nothing userState and delegates to the full async
            ' overload.
            Me.fvGetBILLIWSEGPAsync(Scon, Dtfr, Dtto, Brcod, Opt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBILLIWSEGPAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the fvGetBILLIWSEGP completion delegate lazily. The other operations each
            ' keep their own field, so setting up one does not affect another.
            If (Me.fvGetBILLIWSEGPOperationCompleted Is Nothing) Then
                Me.fvGetBILLIWSEGPOperationCompleted = AddressOf Me.OnfvGetBILLIWSEGPOperationCompleted
            End If
            ' The argument array must keep the same order as the synchronous call, because
            ' InvokeAsync matches it to the same parameter list by position.
            Me.InvokeAsync("fvGetBILLIWSEGP", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, wusr, wpwd}, Me.fvGetBILLIWSEGPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished fvGetBILLIWSEGP call into the typed fvGetBILLIWSEGPCompleted event.
        ''' </summary>
        Private Sub OnfvGetBILLIWSEGPOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBILLIWSEGPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the same sender Me as every other event of this proxy. They
                ' should tell calls apart by userState rather than by sender.
                RaiseEvent fvGetBILLIWSEGPCompleted(Me, New fvGetBILLIWSEGPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCUSWISEGP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCUSWISEGP(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Unlike the two operations above, this one takes no Opt parameter and sends six
            ' values, ending with wusr and wpwd.
            Dim results() As Object = Me.Invoke("fvGetCUSWISEGP", New Object() {Scon, Dtfr, Dtto, Brcod, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSWISEGPAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards to the userState overload with Nothing, keeping the same six arguments in
            ' the same order.
            Me.fvGetCUSWISEGPAsync(Scon, Dtfr, Dtto, Brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSWISEGPAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Sets up the fvGetCUSWISEGP callback field on first use only.
            If (Me.fvGetCUSWISEGPOperationCompleted Is Nothing) Then
                Me.fvGetCUSWISEGPOperationCompleted = AddressOf Me.OnfvGetCUSWISEGPOperationCompleted
            End If
            ' The argument array mirrors the synchronous fvGetCUSWISEGP call exactly, so a change
            ' to one must be copied to the other.
            Me.InvokeAsync("fvGetCUSWISEGP", New Object() {Scon, Dtfr, Dtto, Brcod, wusr, wpwd}, Me.fvGetCUSWISEGPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetCUSWISEGP. It is reached only from the callback that
        ''' InvokeAsync posts.
        ''' </summary>
        Private Sub OnfvGetCUSWISEGPOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCUSWISEGPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply as Object, and fvGetCUSWISEGPCompletedEventArgs carries
                ' it to subscribers.
                RaiseEvent fvGetCUSWISEGPCompleted(Me, New fvGetCUSWISEGPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCUSPROWISEGP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCUSPROWISEGP(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal cucod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' cucod sits between Brcod and wusr. That position is part of how Invoke matches the
            ' array to the parameters, so reordering the array would send each value under the
            ' wrong parameter.
            Dim results() As Object = Me.Invoke("fvGetCUSPROWISEGP", New Object() {Scon, Dtfr, Dtto, Brcod, cucod, wusr, wpwd})
            ' The DataSet comes from the first element of the results array, as in the other
            ' DataSet operations.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSPROWISEGPAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal cucod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Adds a Nothing userState and hands all seven values to the full overload.
            Me.fvGetCUSPROWISEGPAsync(Scon, Dtfr, Dtto, Brcod, cucod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSPROWISEGPAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal cucod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily stores the callback for fvGetCUSPROWISEGP, so the delegate is allocated only
            ' once for each proxy instance.
            If (Me.fvGetCUSPROWISEGPOperationCompleted Is Nothing) Then
                Me.fvGetCUSPROWISEGPOperationCompleted = AddressOf Me.OnfvGetCUSPROWISEGPOperationCompleted
            End If
            ' Sends cucod in the same fifth position as the blocking call does.
            Me.InvokeAsync("fvGetCUSPROWISEGP", New Object() {Scon, Dtfr, Dtto, Brcod, cucod, wusr, wpwd}, Me.fvGetCUSPROWISEGPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetCUSPROWISEGPCompleted when the call ends, but only if a handler is attached.
        ''' </summary>
        Private Sub OnfvGetCUSPROWISEGPOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCUSPROWISEGPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along as they are. Handlers should check them
                ' before reading the result.
                RaiseEvent fvGetCUSPROWISEGPCompleted(Me, New fvGetCUSPROWISEGPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCusmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCusmas(ByVal sCons As String, ByVal sCode As String, ByVal Type As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Type is sent as a plain String with its name unchanged. The argument order is sCons,
            ' sCode, Type, wusr, wpwd.
            Dim results() As Object = Me.Invoke("fvGetCusmas", New Object() {sCons, sCode, Type, wusr, wpwd})
            ' The reply is unwrapped from the first element of the results array as a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCusmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal Type As String, ByVal wusr As String, ByVal wpwd As String)
            ' Delegates to the full fvGetCusmasAsync overload with no userState.
            Me.fvGetCusmasAsync(sCons, sCode, Type, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCusmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal Type As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the fvGetCusmas callback the first time an async call is made.
            If (Me.fvGetCusmasOperationCompleted Is Nothing) Then
                Me.fvGetCusmasOperationCompleted = AddressOf Me.OnfvGetCusmasOperationCompleted
            End If
            ' Starts the request in the background with the same five arguments as fvGetCusmas.
            Me.InvokeAsync("fvGetCusmas", New Object() {sCons, sCode, Type, wusr, wpwd}, Me.fvGetCusmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that routes the fvGetCusmas outcome to its event.
        ''' </summary>
        Private Sub OnfvGetCusmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCusmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled or failed call still reaches handlers here, with Cancelled or Error
                ' set.
                RaiseEvent fvGetCusmasCompleted(Me, New fvGetCusmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCusmasMob", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCusmasMob(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Takes the same inputs as fvGetCusmas except for Type, so four values are sent.
            Dim results() As Object = Me.Invoke("fvGetCusmasMob", New Object() {sCons, sCode, wusr, wpwd})
            ' The first element of the results array is returned as a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCusmasMobAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with a Nothing userState.
            Me.fvGetCusmasMobAsync(sCons, sCode, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCusmasMobAsync(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the fvGetCusmasMob completion delegate once and keeps it for later calls.
            If (Me.fvGetCusmasMobOperationCompleted Is Nothing) Then
                Me.fvGetCusmasMobOperationCompleted = AddressOf Me.OnfvGetCusmasMobOperationCompleted
            End If
            ' The four-element argument array must stay in step with fvGetCusmasMob.
            Me.InvokeAsync("fvGetCusmasMob", New Object() {sCons, sCode, wusr, wpwd}, Me.fvGetCusmasMobOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetCusmasMob.
        ''' </summary>
        Private Sub OnfvGetCusmasMobOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCusmasMobCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packages the raw results for fvGetCusmasMobCompleted subscribers.
                RaiseEvent fvGetCusmasMobCompleted(Me, New fvGetCusmasMobCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Exec", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Exec(ByVal Wusr As String, ByVal Wpwd As String, ByVal C As String, ByVal S As String)
            ' Exec has no return value. The results array from Invoke is ignored, and the call
            ' either completes or throws.
            Me.Invoke("Exec", New Object() {Wusr, Wpwd, C, S})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecAsync(ByVal Wusr As String, ByVal Wpwd As String, ByVal C As String, ByVal S As String)
            ' Adds a Nothing userState and forwards to the full ExecAsync overload.
            Me.ExecAsync(Wusr, Wpwd, C, S, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecAsync(ByVal Wusr As String, ByVal Wpwd As String, ByVal C As String, ByVal S As String, ByVal userState As Object)
            ' Creates the Exec completion callback on first use.
            If (Me.ExecOperationCompleted Is Nothing) Then
                Me.ExecOperationCompleted = AddressOf Me.OnExecOperationCompleted
            End If
            ' The argument order is Wusr, Wpwd, C, S, which is the reverse of the other
            ' operations, where the connection value comes first.
            Me.InvokeAsync("Exec", New Object() {Wusr, Wpwd, C, S}, Me.ExecOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Exec. Because the operation returns nothing, there is no Results
        ''' to pass on.
        ''' </summary>
        Private Sub OnExecOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the general AsyncCompletedEventArgs instead of a typed class, so
                ' ExecCompleted handlers can see only Error, Cancelled and UserState.
                RaiseEvent ExecCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_SETTINGS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_SETTINGS(ByVal sConnStr As String) As System.Data.DataSet
            ' Sends only sConnStr, with no wusr or wpwd, as a one-element argument array.
            Dim results() As Object = Me.Invoke("fvGET_SETTINGS", New Object() {sConnStr})
            ' Returns the first element of the results array as a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_SETTINGSAsync(ByVal sConnStr As String)
            ' Forwards with a Nothing userState.
            Me.fvGET_SETTINGSAsync(sConnStr, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_SETTINGSAsync(ByVal sConnStr As String, ByVal userState As Object)
            ' Creates the fvGET_SETTINGS completion delegate lazily and keeps it in its field.
            If (Me.fvGET_SETTINGSOperationCompleted Is Nothing) Then
                Me.fvGET_SETTINGSOperationCompleted = AddressOf Me.OnfvGET_SETTINGSOperationCompleted
            End If
            ' Starts fvGET_SETTINGS in the background with its single argument.
            Me.InvokeAsync("fvGET_SETTINGS", New Object() {sConnStr}, Me.fvGET_SETTINGSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGET_SETTINGS.
        ''' </summary>
        Private Sub OnfvGET_SETTINGSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGET_SETTINGSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in fvGET_SETTINGSCompletedEventArgs for subscribers.
                RaiseEvent fvGET_SETTINGSCompleted(Me, New fvGET_SETTINGSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOpb", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOpb(ByVal sConnStr As String, ByVal Dt As Date, ByVal sBrcod As String) As System.Data.DataSet
            ' Dt is a Date here, so the XML serializer sends it as a date-time value.
            ' fvGetOpbRCTPAY below instead takes its Dt as a String and sends it as text.
            Dim results() As Object = Me.Invoke("fvGetOpb", New Object() {sConnStr, Dt, sBrcod})
            ' The first element of the results array is cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOpbAsync(ByVal sConnStr As String, ByVal Dt As Date, ByVal sBrcod As String)
            ' Forwards Dt as a Date, with userState set to Nothing.
            Me.fvGetOpbAsync(sConnStr, Dt, sBrcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOpbAsync(ByVal sConnStr As String, ByVal Dt As Date, ByVal sBrcod As String, ByVal userState As Object)
            ' Creates the fvGetOpb callback field once per proxy instance.
            If (Me.fvGetOpbOperationCompleted Is Nothing) Then
                Me.fvGetOpbOperationCompleted = AddressOf Me.OnfvGetOpbOperationCompleted
            End If
            ' The Date is boxed into the Object array and serialized when the request is sent.
            Me.InvokeAsync("fvGetOpb", New Object() {sConnStr, Dt, sBrcod}, Me.fvGetOpbOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetOpb.
        ''' </summary>
        Private Sub OnfvGetOpbOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetOpbCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetOpbCompleted only when a handler is attached.
                RaiseEvent fvGetOpbCompleted(Me, New fvGetOpbCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOpbRCTPAY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOpbRCTPAY(ByVal sConnStr As String, ByVal Dt As String, ByVal sBrcod As String, ByVal ACCOD As String) As System.Data.DataSet
            ' ACCOD comes after sBrcod, and Dt travels as a String. The caller decides the date
            ' text format, because this method does not change it.
            Dim results() As Object = Me.Invoke("fvGetOpbRCTPAY", New Object() {sConnStr, Dt, sBrcod, ACCOD})
            ' The reply is returned as a DataSet from the first element of the results array.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOpbRCTPAYAsync(ByVal sConnStr As String, ByVal Dt As String, ByVal sBrcod As String, ByVal ACCOD As String)
            ' Adds a Nothing userState to the four arguments.
            Me.fvGetOpbRCTPAYAsync(sConnStr, Dt, sBrcod, ACCOD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOpbRCTPAYAsync(ByVal sConnStr As String, ByVal Dt As String, ByVal sBrcod As String, ByVal ACCOD As String, ByVal userState As Object)
            ' Creates the fvGetOpbRCTPAY completion delegate on first use.
            If (Me.fvGetOpbRCTPAYOperationCompleted Is Nothing) Then
                Me.fvGetOpbRCTPAYOperationCompleted = AddressOf Me.OnfvGetOpbRCTPAYOperationCompleted
            End If
            ' Starts the background request with the same four-element argument array as the
            ' blocking call.
            Me.InvokeAsync("fvGetOpbRCTPAY", New Object() {sConnStr, Dt, sBrcod, ACCOD}, Me.fvGetOpbRCTPAYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetOpbRCTPAY.
        ''' </summary>
        Private Sub OnfvGetOpbRCTPAYOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetOpbRCTPAYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results, error, cancellation flag and userState on to
                ' fvGetOpbRCTPAYCompleted handlers.
                RaiseEvent fvGetOpbRCTPAYCompleted(Me, New fvGetOpbRCTPAYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGrmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGrmas(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' Sends sConnStr and sCode and returns the reply as a DataSet.
            Dim results() As Object = Me.Invoke("fvGetGrmas", New Object() {sConnStr, sCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetGrmasAsync(ByVal sConnStr As String, ByVal sCode As String)
            ' Forwards with no userState.
            Me.fvGetGrmasAsync(sConnStr, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetGrmasAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' Creates the fvGetGrmas callback once and stores it for reuse.
            If (Me.fvGetGrmasOperationCompleted Is Nothing) Then
                Me.fvGetGrmasOperationCompleted = AddressOf Me.OnfvGetGrmasOperationCompleted
            End If
            ' Starts fvGetGrmas in the background.
            Me.InvokeAsync("fvGetGrmas", New Object() {sConnStr, sCode}, Me.fvGetGrmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetGrmas.
        ''' </summary>
        Private Sub OnfvGetGrmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetGrmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fvGetGrmasCompleted subscribers.
                RaiseEvent fvGetGrmasCompleted(Me, New fvGetGrmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDel_NARM", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDel_NARM(ByVal sCons As String, ByVal sCode As String) As Short
            ' Unlike the lookups above, fiDel_NARM returns a Short instead of a DataSet.
            Dim results() As Object = Me.Invoke("fiDel_NARM", New Object() {sCons, sCode})
            ' CType here uses VB's runtime conversion rather than a plain unbox. A boxed number of
            ' another numeric type is converted, and a Nothing element becomes 0.
            Return CType(results(0),Short)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fiDel_NARMAsync(ByVal sCons As String, ByVal sCode As String)
            ' Forwards with a Nothing userState.
            Me.fiDel_NARMAsync(sCons, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fiDel_NARMAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            ' Creates the fiDel_NARM completion delegate on first use.
            If (Me.fiDel_NARMOperationCompleted Is Nothing) Then
                Me.fiDel_NARMOperationCompleted = AddressOf Me.OnfiDel_NARMOperationCompleted
            End If
            ' Sends the same two values as the blocking call, in the same order.
            Me.InvokeAsync("fiDel_NARM", New Object() {sCons, sCode}, Me.fiDel_NARMOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fiDel_NARM.
        ''' </summary>
        Private Sub OnfiDel_NARMOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiDel_NARMCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Short result stays boxed inside Results until the typed event args read it.
                RaiseEvent fiDel_NARMCompleted(Me, New fiDel_NARMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDel_PROFIT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDel_PROFIT(ByVal sCons As String, ByVal sCode As String) As Short
            ' Has the same shape as fiDel_NARM, with two strings in and a Short out. Only the
            ' operation name differs.
            Dim results() As Object = Me.Invoke("fiDel_PROFIT", New Object() {sCons, sCode})
            ' Converts the first element of the results array with the same Short conversion as
            ' fiDel_NARM.
            Return CType(results(0),Short)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fiDel_PROFITAsync(ByVal sCons As String, ByVal sCode As String)
            ' Forwards with no userState.
            Me.fiDel_PROFITAsync(sCons, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fiDel_PROFITAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            ' Creates the fiDel_PROFIT callback once and keeps it in its own field.
            If (Me.fiDel_PROFITOperationCompleted Is Nothing) Then
                Me.fiDel_PROFITOperationCompleted = AddressOf Me.OnfiDel_PROFITOperationCompleted
            End If
            ' Starts the request in the background. The Short reply reaches the caller only
            ' through fiDel_PROFITCompleted.
            Me.InvokeAsync("fiDel_PROFIT", New Object() {sCons, sCode}, Me.fiDel_PROFITOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fiDel_PROFIT, the last operation in this part of the class.
        ''' </summary>
        Private Sub OnfiDel_PROFITOperationCompleted(ByVal arg As Object)
            If (Not (Me.fiDel_PROFITCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fiDel_PROFITCompleted with the boxed result and the call's status.
                RaiseEvent fiDel_PROFITCompleted(Me, New fiDel_PROFITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
