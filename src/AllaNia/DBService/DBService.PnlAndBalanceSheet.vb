' Client-side SOAP proxy for a remote reporting service that returns profit-and-loss, balance
' sheet, trial balance, schedule, ledger and account-list data, mostly as DataSets and once as a
' String. Each operation follows the same shape: a blocking function that calls Invoke and unpacks
' the result array, an Async overload that forwards Nothing as user state, and an Async overload
' that hands the call to InvokeAsync with a completion delegate it creates on first use. When a
' reply arrives, the matching private On...OperationCompleted handler turns the framework's
' InvokeCompletedEventArgs into an operation-specific args object and raises that operation's
' Completed event. Apart from the base class, the only state kept here is the cached completion
' delegates in the private fields.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for Rpt_BranchPNLAsync; it stays Nothing until the first async call
        ''' and is then reused, so all later calls share one SendOrPostCallback.
        ''' </summary>
        Private Rpt_BranchPNLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for Rpt_MTHPNLAsync, filled the same lazy way on first use.
        ''' </summary>
        Private Rpt_MTHPNLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for Rpt_BunitPNLAsync; it is created on first use.
        ''' </summary>
        Private Rpt_BunitPNLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for RPT_ACCLISTAsync; it is created on first use.
        ''' </summary>
        Private RPT_ACCLISTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for fvGetLEDGERXAsync; it is created on first use.
        ''' </summary>
        Private fvGetLEDGERXOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for getDataAsync; it is created on first use.
        ''' </summary>
        Private getDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for getDispDataAsync; it is created on first use.
        ''' </summary>
        Private getDispDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for fvGetTbAsync; it is created on first use.
        ''' </summary>
        Private fvGetTbOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for fvGetSchedulesAsync; it is created on first use.
        ''' </summary>
        Private fvGetSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for fvGetPNLAsync; it is created on first use.
        ''' </summary>
        Private fvGetPNLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for fvGetBsheetAsync; it is created on first use.
        ''' </summary>
        Private fvGetBsheetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for fvGetBRBsheetAsync; it is created on first use.
        ''' </summary>
        Private fvGetBRBsheetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The SOAP action, the request and response namespaces and the wrapped literal style must
        ''' match what the service publishes, because the framework uses them to build the envelope
        ''' and to find the return element; renaming the method alone does not change the operation
        ''' name sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Rpt_BranchPNL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Rpt_BranchPNL(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Invoke serializes this array by position, so its order must follow the server's
            ' parameter order. Unit is boxed as an Integer, and Wusr and Wpwd travel as ordinary
            ' body parameters next to the connection string. The call blocks until the reply
            ' arrives, and a SOAP fault surfaces here as an exception.
            Dim results() As Object = Me.Invoke("Rpt_BranchPNL", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd})
            ' results(0) holds the deserialized return value; CType gives Nothing if the response
            ' carried no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This convenience overload passes Nothing as user state, so callers cannot tell its
        ''' completion apart from other Nothing-state calls in the event handler.
        ''' </summary>
        Public Overloads Sub Rpt_BranchPNLAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.Rpt_BranchPNLAsync(sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Any non-Nothing userState must be unique among this proxy's pending calls, because
        ''' InvokeAsync tracks outstanding operations by it and rejects a duplicate. The same object
        ''' comes back in the completion event args.
        ''' </summary>
        Public Overloads Sub Rpt_BranchPNLAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The Nothing check creates the delegate once per proxy instance, so repeated calls do
            ' not allocate new callbacks.
            If (Me.Rpt_BranchPNLOperationCompleted Is Nothing) Then
                Me.Rpt_BranchPNLOperationCompleted = AddressOf Me.OnRpt_BranchPNLOperationCompleted
            End If
            ' InvokeAsync returns at once. The result, an error or a cancellation arrives only
            ' through the callback and is never thrown from this method.
            Me.InvokeAsync("Rpt_BranchPNL", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd}, Me.Rpt_BranchPNLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the framework on the synchronization context captured when InvokeAsync
        ''' started, so a handler started from a UI thread runs back on that thread.
        ''' </summary>
        Private Sub OnRpt_BranchPNLOperationCompleted(ByVal arg As Object)
            ' Rpt_BranchPNLCompletedEvent is the backing delegate that VB generates for the
            ' Rpt_BranchPNLCompleted event. With no subscriber, the reply is dropped without
            ' building any args object.
            If (Not (Me.Rpt_BranchPNLCompletedEvent) Is Nothing) Then
                ' The callback receives an Object, so it is cast back to the
                ' InvokeCompletedEventArgs that InvokeAsync produces.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array, the Error, the Cancelled flag and the caller's state
                ' are passed on, so subscribers should check Error and Cancelled before using the
                ' result.
                RaiseEvent Rpt_BranchPNLCompleted(Me, New Rpt_BranchPNLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the month-based variant of the branch report; it takes the branch as the String
        ''' brcod where Rpt_BranchPNL takes an Integer Unit, so the wire types differ between the
        ''' two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Rpt_MTHPNL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Rpt_MTHPNL(ByVal sConnStr As String, ByVal brcod As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Parameters are positional: connection string, branch code, the two date strings,
            ' then the user name and password. The dates are sent as whatever text the caller
            ' supplies, and no parsing happens on this side.
            Dim results() As Object = Me.Invoke("Rpt_MTHPNL", New Object() {sConnStr, brcod, Dtf, ToDt, Wusr, Wpwd})
            ' The first result element is the report DataSet, or Nothing if the response had no
            ' value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing state, so the caller gets no way to match this completion to its
        ''' request.
        ''' </summary>
        Public Overloads Sub Rpt_MTHPNLAsync(ByVal sConnStr As String, ByVal brcod As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.Rpt_MTHPNLAsync(sConnStr, brcod, Dtf, ToDt, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same userState uniqueness rule as the other async calls applies here while a call is
        ''' pending.
        ''' </summary>
        Public Overloads Sub Rpt_MTHPNLAsync(ByVal sConnStr As String, ByVal brcod As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.Rpt_MTHPNLOperationCompleted Is Nothing) Then
                Me.Rpt_MTHPNLOperationCompleted = AddressOf Me.OnRpt_MTHPNLOperationCompleted
            End If
            ' Queues the call and returns. Completion runs OnRpt_MTHPNLOperationCompleted through
            ' the cached delegate.
            Me.InvokeAsync("Rpt_MTHPNL", New Object() {sConnStr, brcod, Dtf, ToDt, Wusr, Wpwd}, Me.Rpt_MTHPNLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Rpt_MTHPNLCompleted only when a handler is attached, checked through its
        ''' generated backing field.
        ''' </summary>
        Private Sub OnRpt_MTHPNLOperationCompleted(ByVal arg As Object)
            If (Not (Me.Rpt_MTHPNLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the raw Results array plus Error and Cancelled. The result is
                ' meaningful only when Error is Nothing and Cancelled is False.
                RaiseEvent Rpt_MTHPNLCompleted(Me, New Rpt_MTHPNLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same signature as Rpt_BranchPNL but a different SOAP operation, so only the
        ''' action name decides which report the server builds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Rpt_BunitPNL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Rpt_BunitPNL(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The argument order matches Rpt_BranchPNL exactly, so mixing up the two methods would
            ' still compile and send a valid-looking request.
            Dim results() As Object = Me.Invoke("Rpt_BunitPNL", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience form that leaves user state as Nothing.
        ''' </summary>
        Public Overloads Sub Rpt_BunitPNLAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.Rpt_BunitPNLAsync(sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnRpt_BunitPNLOperationCompleted, then starts the call. Results arrive only
        ''' through Rpt_BunitPNLCompleted.
        ''' </summary>
        Public Overloads Sub Rpt_BunitPNLAsync(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.Rpt_BunitPNLOperationCompleted Is Nothing) Then
                Me.Rpt_BunitPNLOperationCompleted = AddressOf Me.OnRpt_BunitPNLOperationCompleted
            End If
            Me.InvokeAsync("Rpt_BunitPNL", New Object() {sConnStr, Unit, Dtf, ToDt, Wusr, Wpwd}, Me.Rpt_BunitPNLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for Rpt_BunitPNL replies; it does nothing when no listener is attached.
        ''' </summary>
        Private Sub OnRpt_BunitPNLOperationCompleted(ByVal arg As Object)
            If (Not (Me.Rpt_BunitPNLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework results in Rpt_BunitPNLCompletedEventArgs so listeners
                ' receive a typed args object.
                RaiseEvent Rpt_BunitPNLCompleted(Me, New Rpt_BunitPNLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the connection string and sends no user or password, unlike the Rpt_ reports
        ''' above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RPT_ACCLIST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RPT_ACCLIST(ByVal sConnStr As String) As System.Data.DataSet
            ' A single-element argument array still has to be wrapped in an Object array for
            ' Invoke.
            Dim results() As Object = Me.Invoke("RPT_ACCLIST", New Object() {sConnStr})
            ' Returns the account list DataSet from results(0).
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without user state; forwards Nothing.
        ''' </summary>
        Public Overloads Sub RPT_ACCLISTAsync(ByVal sConnStr As String)
            Me.RPT_ACCLISTAsync(sConnStr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the account-list request without blocking. The completion delegate is created on
        ''' first use.
        ''' </summary>
        Public Overloads Sub RPT_ACCLISTAsync(ByVal sConnStr As String, ByVal userState As Object)
            If (Me.RPT_ACCLISTOperationCompleted Is Nothing) Then
                Me.RPT_ACCLISTOperationCompleted = AddressOf Me.OnRPT_ACCLISTOperationCompleted
            End If
            Me.InvokeAsync("RPT_ACCLIST", New Object() {sConnStr}, Me.RPT_ACCLISTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for RPT_ACCLIST; it skips work when RPT_ACCLISTCompleted has no
        ''' subscribers.
        ''' </summary>
        Private Sub OnRPT_ACCLISTOperationCompleted(ByVal arg As Object)
            If (Not (Me.RPT_ACCLISTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array, Error, Cancelled and UserState through unchanged.
                RaiseEvent RPT_ACCLISTCompleted(Me, New RPT_ACCLISTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns a String rather than a DataSet; it takes a date range, a branch
        ''' code, the Cf and Ct values and a sort value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLEDGERX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLEDGERX(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String) As String
            ' Seven positional arguments, all strings apart from the connection string's role; a
            ' swap between Cf and Ct, or between FromDt and ToDt, would not be caught at compile
            ' time.
            Dim results() As Object = Me.Invoke("fvGetLEDGERX", New Object() {sConnStr, FromDt, ToDt, Brcod, Cf, Ct, sort})
            ' results(0) is cast to String, so a missing return element gives Nothing rather than
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the user-state overload with Nothing.
        ''' </summary>
        Public Overloads Sub fvGetLEDGERXAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String)
            Me.fvGetLEDGERXAsync(sConnStr, FromDt, ToDt, Brcod, Cf, Ct, sort, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must stay in step with the synchronous version so both send the same
        ''' request shape.
        ''' </summary>
        Public Overloads Sub fvGetLEDGERXAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal userState As Object)
            If (Me.fvGetLEDGERXOperationCompleted Is Nothing) Then
                Me.fvGetLEDGERXOperationCompleted = AddressOf Me.OnfvGetLEDGERXOperationCompleted
            End If
            Me.InvokeAsync("fvGetLEDGERX", New Object() {sConnStr, FromDt, ToDt, Brcod, Cf, Ct, sort}, Me.fvGetLEDGERXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetLEDGERXCompleted when someone listens. The String result sits in Results(0)
        ''' of the framework args.
        ''' </summary>
        Private Sub OnfvGetLEDGERXOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLEDGERXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLEDGERXCompleted(Me, New fvGetLEDGERXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' S is sent unchanged as the first parameter together with wusr and wpwd; what the server
        ''' does with it is decided entirely on the service side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Blocking call with three string arguments in server order.
            Dim results() As Object = Me.Invoke("getData", New Object() {S, wusr, wpwd})
            ' Returns the DataSet the service built for S, or Nothing if none came back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Nothing-state convenience overload.
        ''' </summary>
        Public Overloads Sub getDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String)
            Me.getDataAsync(S, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created once, then each call is queued with its own
        ''' userState.
        ''' </summary>
        Public Overloads Sub getDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.getDataOperationCompleted Is Nothing) Then
                Me.getDataOperationCompleted = AddressOf Me.OngetDataOperationCompleted
            End If
            Me.InvokeAsync("getData", New Object() {S, wusr, wpwd}, Me.getDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the getData reply through getDataCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OngetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDataCompleted(Me, New getDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares getData's parameter list but targets a separate SOAP operation, so the action
        ''' name alone selects which server method runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDispData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDispData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The same three-argument positional array as getData.
            Dim results() As Object = Me.Invoke("getDispData", New Object() {S, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub getDispDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String)
            Me.getDispDataAsync(S, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OngetDispDataOperationCompleted before starting the async call.
        ''' </summary>
        Public Overloads Sub getDispDataAsync(ByVal S As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.getDispDataOperationCompleted Is Nothing) Then
                Me.getDispDataOperationCompleted = AddressOf Me.OngetDispDataOperationCompleted
            End If
            Me.InvokeAsync("getDispData", New Object() {S, wusr, wpwd}, Me.getDispDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that raises getDispDataCompleted, with the usual subscriber check
        ''' first.
        ''' </summary>
        Private Sub OngetDispDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDispDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDispDataCompleted(Me, New getDispDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Brcod is ByRef: the service returns it as an output value alongside the DataSet, and the
        ''' caller's variable is overwritten with it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetTb", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetTb(ByVal sConnStr As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal G As String) As System.Data.DataSet
            ' Brcod's current value is sent in, so it acts as both input and output.
            Dim results() As Object = Me.Invoke("fvGetTb", New Object() {sConnStr, C, Acs, FromDt, ToDt, Brcod, G})
            ' For ByRef parameters Invoke appends the out values after the return value, so
            ' results(1) is the updated Brcod. For example, if the caller passes "01" and the
            ' service answers "02", the caller's variable holds "02" after the call.
            Brcod = CType(results(1),String)
            ' The DataSet is still results(0); Brcod is written back before returning so the
            ' caller sees both together.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The async overloads take Brcod ByVal, so the updated branch value never reaches the
        ''' caller's variable. It is only in Results(1) of the completion args.
        ''' </summary>
        Public Overloads Sub fvGetTbAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal G As String)
            Me.fvGetTbAsync(sConnStr, C, Acs, FromDt, ToDt, Brcod, G, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array mirrors the synchronous call so the server receives the same seven
        ''' parameters.
        ''' </summary>
        Public Overloads Sub fvGetTbAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal G As String, ByVal userState As Object)
            If (Me.fvGetTbOperationCompleted Is Nothing) Then
                Me.fvGetTbOperationCompleted = AddressOf Me.OnfvGetTbOperationCompleted
            End If
            Me.InvokeAsync("fvGetTb", New Object() {sConnStr, C, Acs, FromDt, ToDt, Brcod, G}, Me.fvGetTbOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetTbCompleted. The Results array passed on holds both the DataSet and the
        ''' returned Brcod.
        ''' </summary>
        Private Sub OnfvGetTbOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetTbCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetTbCompleted(Me, New fvGetTbCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same ByRef Brcod contract as fvGetTb, with an extra Code parameter placed between
        ''' Brcod and G on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSchedules", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSchedules(ByVal sC As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Code As String, ByVal G As String) As System.Data.DataSet
            ' Code sits between Brcod and G; moving it would change which server parameter each
            ' value binds to.
            Dim results() As Object = Me.Invoke("fvGetSchedules", New Object() {sC, C, Acs, FromDt, ToDt, Brcod, Code, G})
            ' results(1) is the server's Brcod output, copied back into the caller's variable.
            Brcod = CType(results(1),String)
            ' Returns the schedule DataSet from results(0) after the write-back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing state. Brcod is by value here, so the returned branch value is
        ''' available only through the completion event.
        ''' </summary>
        Public Overloads Sub fvGetSchedulesAsync(ByVal sC As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Code As String, ByVal G As String)
            Me.fvGetSchedulesAsync(sC, C, Acs, FromDt, ToDt, Brcod, Code, G, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts fvGetSchedules asynchronously with the lazily created callback.
        ''' </summary>
        Public Overloads Sub fvGetSchedulesAsync(ByVal sC As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Code As String, ByVal G As String, ByVal userState As Object)
            If (Me.fvGetSchedulesOperationCompleted Is Nothing) Then
                Me.fvGetSchedulesOperationCompleted = AddressOf Me.OnfvGetSchedulesOperationCompleted
            End If
            Me.InvokeAsync("fvGetSchedules", New Object() {sC, C, Acs, FromDt, ToDt, Brcod, Code, G}, Me.fvGetSchedulesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetSchedulesCompleted with the full Results array, including the returned Brcod
        ''' at index 1.
        ''' </summary>
        Private Sub OnfvGetSchedulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSchedulesCompleted(Me, New fvGetSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Brcod is ByRef again, so the service can report back the branch value it used alongside
        ''' the P&amp;L DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPNL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPNL(ByVal sConnStr As String, ByVal C As Integer, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Opt As String) As System.Data.DataSet
            ' Six positional arguments, with C as an Integer and Opt last.
            Dim results() As Object = Me.Invoke("fvGetPNL", New Object() {sConnStr, C, FromDt, ToDt, Brcod, Opt})
            ' Writes the returned branch value from results(1) back into Brcod.
            Brcod = CType(results(1),String)
            ' The P&L DataSet comes from results(0).
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload with Nothing user state.
        ''' </summary>
        Public Overloads Sub fvGetPNLAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As String)
            Me.fvGetPNLAsync(sConnStr, C, FromDt, ToDt, Brcod, Opt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Brcod is sent by value; any server-side change comes back only in the completion
        ''' Results.
        ''' </summary>
        Public Overloads Sub fvGetPNLAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As String, ByVal userState As Object)
            If (Me.fvGetPNLOperationCompleted Is Nothing) Then
                Me.fvGetPNLOperationCompleted = AddressOf Me.OnfvGetPNLOperationCompleted
            End If
            Me.InvokeAsync("fvGetPNL", New Object() {sConnStr, C, FromDt, ToDt, Brcod, Opt}, Me.fvGetPNLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetPNLCompleted when subscribed.
        ''' </summary>
        Private Sub OnfvGetPNLOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPNLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPNLCompleted(Me, New fvGetPNLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike fvGetTb and fvGetPNL, Brcod is ByVal here, so no output value is read back;
        ''' GRPCOD is sent as the final parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBsheet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBsheet(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal GRPCOD As String) As System.Data.DataSet
            ' Seven positional arguments, with ACDTF placed before the FromDt and ToDt range.
            Dim results() As Object = Me.Invoke("fvGetBsheet", New Object() {sConnStr, C, ACDTF, FromDt, ToDt, Brcod, GRPCOD})
            ' Only results(0) is read, because this operation defines no output parameters.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state.
        ''' </summary>
        Public Overloads Sub fvGetBsheetAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal GRPCOD As String)
            Me.fvGetBsheetAsync(sConnStr, C, ACDTF, FromDt, ToDt, Brcod, GRPCOD, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the balance sheet request after making sure the completion delegate exists.
        ''' </summary>
        Public Overloads Sub fvGetBsheetAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal GRPCOD As String, ByVal userState As Object)
            If (Me.fvGetBsheetOperationCompleted Is Nothing) Then
                Me.fvGetBsheetOperationCompleted = AddressOf Me.OnfvGetBsheetOperationCompleted
            End If
            Me.InvokeAsync("fvGetBsheet", New Object() {sConnStr, C, ACDTF, FromDt, ToDt, Brcod, GRPCOD}, Me.fvGetBsheetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetBsheetCompleted with the framework results when a listener is attached.
        ''' </summary>
        Private Sub OnfvGetBsheetOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBsheetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBsheetCompleted(Me, New fvGetBsheetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This variant selects by the Integer Unit instead of a branch code string and has no
        ''' group code parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBRBsheet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBRBsheet(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Unit As Integer) As System.Data.DataSet
            ' Unit goes last in the array, after the date range, to match the server signature.
            Dim results() As Object = Me.Invoke("fvGetBRBsheet", New Object() {sConnStr, C, ACDTF, FromDt, ToDt, Unit})
            ' Returns the DataSet from results(0).
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Nothing-state convenience overload.
        ''' </summary>
        Public Overloads Sub fvGetBRBsheetAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Unit As Integer)
            Me.fvGetBRBsheetAsync(sConnStr, C, ACDTF, FromDt, ToDt, Unit, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the callback on first use, then starts the async call.
        ''' </summary>
        Public Overloads Sub fvGetBRBsheetAsync(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Unit As Integer, ByVal userState As Object)
            If (Me.fvGetBRBsheetOperationCompleted Is Nothing) Then
                Me.fvGetBRBsheetOperationCompleted = AddressOf Me.OnfvGetBRBsheetOperationCompleted
            End If
            Me.InvokeAsync("fvGetBRBsheet", New Object() {sConnStr, C, ACDTF, FromDt, ToDt, Unit}, Me.fvGetBRBsheetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the result through fvGetBRBsheetCompleted, guarded by the subscriber check.
        ''' </summary>
        Private Sub OnfvGetBRBsheetOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBRBsheetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBRBsheetCompleted(Me, New fvGetBRBsheetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a date range and a branch code and returns a DataSet; there is no user or password
        ''' parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetINCOMEEXPPROFIT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetINCOMEEXPPROFIT(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As System.Data.DataSet
            ' Four positional string arguments, with the connection string first.
            Dim results() As Object = Me.Invoke("GetINCOMEEXPPROFIT", New Object() {sConnStr, FromDt, ToDt, Brcod})
            ' The result DataSet comes from results(0), or Nothing if the reply had none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload that takes user state, passing Nothing.
        ''' </summary>
        Public Overloads Sub GetINCOMEEXPPROFITAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.GetINCOMEEXPPROFITAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
    End Class
    
End Namespace
