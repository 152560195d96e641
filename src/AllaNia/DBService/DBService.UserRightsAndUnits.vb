' Calls remote SOAP operations over HTTP for user logins, user privileges, units, years, stock and
' report lookups, and sales-return cancellation, by extending SoapHttpClientProtocol. Each
' operation has a blocking function that sends its arguments through Invoke and casts the single
' returned value. Two Async overloads start the same call without blocking: the short one forwards
' a Nothing user state, and the long one hands a per-operation completion callback to InvokeAsync.
' When the call ends, that callback wraps the outcome in an operation-specific event-args object
' and raises the matching Completed event. Handlers must be attached before an Async call starts,
' or its result is dropped.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for fvGetIndentReport calls. It stays Nothing until the
        ''' first async call creates it, and every later async call on this instance reuses it; each
        ''' sibling field below follows the same rule for its own operation.
        ''' </summary>
        Private fvGetIndentReportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created on the first fsCancelSalesReturnAsync call and reused afterwards; it routes
        ''' completions to OnfsCancelSalesReturnOperationCompleted.
        ''' </summary>
        Private fsCancelSalesReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetBRSTOCKVIEWOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetlpoforgrctOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two user lookups, fvGetUserX and fvGetUser, have separate callback fields, so
        ''' completions of one never raise the other's event.
        ''' </summary>
        Private fvGetUserXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUnitDetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetMasUserXSBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUnitDetXOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUnitDetXSBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetYearOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fvGetUserPrevilage and fvGetUserPrevilageALL keep separate callbacks, because each
        ''' completion must build a different event-args type.
        ''' </summary>
        Private fvGetUserPrevilageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUserPrevilageALLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Runs once an fsCancelTFRBill async call has finished, on the context that InvokeAsync
        ''' captured when the call began, and converts the raw outcome into the event that callers
        ''' subscribe to.
        ''' </summary>
        Private Sub OnfsCancelTFRBillOperationCompleted(ByVal arg As Object)
            ' The event's backing delegate, which VB names with an Event suffix, is Nothing while
            ' no handler is attached; in that case the outcome, including any error, is dropped
            ' without notice.
            If (Not (Me.fsCancelTFRBillCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs typed as
                ' Object, so this cast cannot fail for callbacks registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass unchanged to the typed args, so a
                ' failed or cancelled call still raises the event rather than throwing on this
                ' thread.
                RaiseEvent fsCancelTFRBillCompleted(Me, New fsCancelTFRBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetIndentReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetIndentReport(ByVal SC As String, ByVal Dtf As String, ByVal Dtto As String, ByVal Opt As Integer, ByVal Brcod As String, ByVal store As Integer) As System.Data.DataSet
            ' The first argument must match the name of this function, which carries the
            ' SoapDocumentMethod attribute. The array must follow the declared parameter order,
            ' because Invoke serializes the values by position against that signature, with store
            ' going last here.
            Dim results() As Object = Me.Invoke("fvGetIndentReport", New Object() {SC, Dtf, Dtto, Opt, Brcod, store})
            ' With one return value, results(0) is the response DataSet. A Nothing response gives
            ' Nothing from CType, and a SOAP fault throws out of Invoke before this line runs.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetIndentReportAsync(ByVal SC As String, ByVal Dtf As String, ByVal Dtto As String, ByVal Opt As Integer, ByVal Brcod As String, ByVal store As Integer)
            ' Forwards Nothing as the user state, so handlers of fvGetIndentReportCompleted cannot
            ' tell apart two calls started through this overload.
            Me.fvGetIndentReportAsync(SC, Dtf, Dtto, Opt, Brcod, store, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetIndentReportAsync(ByVal SC As String, ByVal Dtf As String, ByVal Dtto As String, ByVal Opt As Integer, ByVal Brcod As String, ByVal store As Integer, ByVal userState As Object)
            ' Creates the callback only on first use; later calls find the field set and skip the
            ' AddressOf allocation.
            If (Me.fvGetIndentReportOperationCompleted Is Nothing) Then
                Me.fvGetIndentReportOperationCompleted = AddressOf Me.OnfvGetIndentReportOperationCompleted
            End If
            ' Returns at once. The request runs in the background, and the callback is later
            ' posted to the synchronization context current when this line ran, such as the UI
            ' thread in a forms application.
            Me.InvokeAsync("fvGetIndentReport", New Object() {SC, Dtf, Dtto, Opt, Brcod, store}, Me.fvGetIndentReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetIndentReportOperationCompleted(ByVal arg As Object)
            ' Completion for fvGetIndentReport: no subscribers means nothing is raised and the
            ' returned DataSet is discarded.
            If (Not (Me.fvGetIndentReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw results array, so they can expose the DataSet
                ' that Invoke would have returned in the blocking form.
                RaiseEvent fvGetIndentReportCompleted(Me, New fvGetIndentReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelSalesReturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelSalesReturn(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' DSalid is boxed as a Double, and wusr and wpwd travel as plain request parameters
            ' alongside the other eight values. All ten must stay in the declared order, with
            ' DSalid sixth.
            Dim results() As Object = Me.Invoke("fsCancelSalesReturn", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd})
            ' The service answers this cancellation with one string, so the caller has to inspect
            ' that text to learn the outcome. Faults still surface as exceptions from Invoke.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsCancelSalesReturnAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String)
            ' Same ten arguments in the same order, with Nothing appended as the user state.
            Me.fsCancelSalesReturnAsync(sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsCancelSalesReturnAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' First fsCancelSalesReturnAsync call on this instance stores the handler delegate for
            ' reuse.
            If (Me.fsCancelSalesReturnOperationCompleted Is Nothing) Then
                Me.fsCancelSalesReturnOperationCompleted = AddressOf Me.OnfsCancelSalesReturnOperationCompleted
            End If
            ' The argument array must mirror the blocking fsCancelSalesReturn exactly, since both
            ' use the same operation name and so the same signature for serialization.
            Me.InvokeAsync("fsCancelSalesReturn", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, acbase, wusr, wpwd}, Me.fsCancelSalesReturnOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsCancelSalesReturnOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler listens, so a cancellation request started
            ' asynchronously still runs on the server even if nobody observes its reply.
            If (Not (Me.fsCancelSalesReturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, the cancelled flag and the caller's user state are copied across so a
                ' handler can match the reply to its request.
                RaiseEvent fsCancelSalesReturnCompleted(Me, New fsCancelSalesReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBRSTOCKVIEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBRSTOCKVIEW(ByVal sc As String, ByVal Brcod As String, ByVal sCode As String) As System.Data.DataSet
            ' Sends three strings, sc, Brcod and sCode, in that order and expects a DataSet back.
            Dim results() As Object = Me.Invoke("fvGetBRSTOCKVIEW", New Object() {sc, Brcod, sCode})
            ' results holds only the single return value, so index 0 is the whole answer. For
            ' example, a call that returns an empty DataSet yields that object, not Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBRSTOCKVIEWAsync(ByVal sc As String, ByVal Brcod As String, ByVal sCode As String)
            ' Shorthand for the four-argument overload with no user state.
            Me.fvGetBRSTOCKVIEWAsync(sc, Brcod, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBRSTOCKVIEWAsync(ByVal sc As String, ByVal Brcod As String, ByVal sCode As String, ByVal userState As Object)
            ' Lazily binds the completion handler for fvGetBRSTOCKVIEW so the delegate is created
            ' once per proxy instance.
            If (Me.fvGetBRSTOCKVIEWOperationCompleted Is Nothing) Then
                Me.fvGetBRSTOCKVIEWOperationCompleted = AddressOf Me.OnfvGetBRSTOCKVIEWOperationCompleted
            End If
            ' The operation name and the argument order here must stay identical to the blocking
            ' call just above, or serialization will mismatch.
            Me.InvokeAsync("fvGetBRSTOCKVIEW", New Object() {sc, Brcod, sCode}, Me.fvGetBRSTOCKVIEWOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBRSTOCKVIEWOperationCompleted(ByVal arg As Object)
            ' Completion for fvGetBRSTOCKVIEW is raised only when a handler is attached.
            If (Not (Me.fvGetBRSTOCKVIEWCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBRSTOCKVIEWCompleted(Me, New fvGetBRSTOCKVIEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetlpoforgrct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetlpoforgrct(ByVal sc As String, ByVal BRCOD As String, ByVal Code As String) As System.Data.DataSet
            ' Sends sc, BRCOD and Code in that order; renaming the function without changing this
            ' string breaks the lookup of the attributed method.
            Dim results() As Object = Me.Invoke("fvGetlpoforgrct", New Object() {sc, BRCOD, Code})
            ' Casts the sole result to DataSet; a server reply of a different type would make
            ' CType throw InvalidCastException here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetlpoforgrctAsync(ByVal sc As String, ByVal BRCOD As String, ByVal Code As String)
            Me.fvGetlpoforgrctAsync(sc, BRCOD, Code, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetlpoforgrctAsync(ByVal sc As String, ByVal BRCOD As String, ByVal Code As String, ByVal userState As Object)
            ' Creates and caches the callback for fvGetlpoforgrct on the first asynchronous
            ' request.
            If (Me.fvGetlpoforgrctOperationCompleted Is Nothing) Then
                Me.fvGetlpoforgrctOperationCompleted = AddressOf Me.OnfvGetlpoforgrctOperationCompleted
            End If
            ' Begins the background request and returns at once; the reply arrives through
            ' OnfvGetlpoforgrctOperationCompleted.
            Me.InvokeAsync("fvGetlpoforgrct", New Object() {sc, BRCOD, Code}, Me.fvGetlpoforgrctOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetlpoforgrctOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the DataSet from fvGetlpoforgrct is thrown away once the call
            ' completes.
            If (Not (Me.fvGetlpoforgrctCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetlpoforgrctCompleted(Me, New fvGetlpoforgrctCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUserX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUserX(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal WsName As String, ByVal WsPwd As String) As String
            ' Five strings are sent: the connection value, the user name and password, then the
            ' WsName and WsPwd pair. Swapping positions in the array would send them under the
            ' wrong parameter names.
            Dim results() As Object = Me.Invoke("fvGetUserX", New Object() {sConnStr, sName, sPwd, WsName, WsPwd})
            ' The login check answers with a single string; the caller must interpret its content,
            ' since no exception is raised for a refused login unless the server faults.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUserXAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Delegates to the overload that takes a user state, passing Nothing.
            Me.fvGetUserXAsync(sConnStr, sName, sPwd, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUserXAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetUserXOperationCompleted Is Nothing) Then
                Me.fvGetUserXOperationCompleted = AddressOf Me.OnfvGetUserXOperationCompleted
            End If
            ' Uses the callback cached in fvGetUserXOperationCompleted, so every pending
            ' fvGetUserX call completes through the same handler.
            Me.InvokeAsync("fvGetUserX", New Object() {sConnStr, sName, sPwd, WsName, WsPwd}, Me.fvGetUserXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUserXOperationCompleted(ByVal arg As Object)
            ' fvGetUserXCompleted fires only if a subscriber was attached before this point.
            If (Not (Me.fvGetUserXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUserXCompleted(Me, New fvGetUserXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUser(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal Wusr As String, ByVal Wpwd As String) As String
            ' Same five-string shape as fvGetUserX, but under its own operation name, so the
            ' server handles it as a separate method.
            Dim results() As Object = Me.Invoke("fvGetUser", New Object() {sConnStr, sName, sPwd, Wusr, Wpwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Passes Nothing as user state; pass a distinct object through the other overload to
            ' correlate overlapping logins.
            Me.fvGetUserAsync(sConnStr, sName, sPwd, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUserAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetUserOperationCompleted Is Nothing) Then
                Me.fvGetUserOperationCompleted = AddressOf Me.OnfvGetUserOperationCompleted
            End If
            ' The call proceeds on a background thread, and its completion is marshalled back
            ' through the cached fvGetUser callback.
            Me.InvokeAsync("fvGetUser", New Object() {sConnStr, sName, sPwd, Wusr, Wpwd}, Me.fvGetUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUserOperationCompleted(ByVal arg As Object)
            ' Completion for fvGetUser; an unhandled outcome, including a fault stored in Error,
            ' is silently discarded.
            If (Not (Me.fvGetUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUserCompleted(Me, New fvGetUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUnitDet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUnitDet(ByVal sCons As String, ByVal code As Integer, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The Integer code is boxed into the Object array between the connection value and the
            ' two service credentials; keep that order.
            Dim results() As Object = Me.Invoke("fvGetUnitDet", New Object() {sCons, code, Wusr, Wpwd})
            ' Returns Nothing when the service sends no DataSet; callers must check before reading
            ' tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUnitDetAsync(ByVal sCons As String, ByVal code As Integer, ByVal Wusr As String, ByVal Wpwd As String)
            ' No user-state variant of fvGetUnitDetAsync.
            Me.fvGetUnitDetAsync(sCons, code, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUnitDetAsync(ByVal sCons As String, ByVal code As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetUnitDetOperationCompleted Is Nothing) Then
                Me.fvGetUnitDetOperationCompleted = AddressOf Me.OnfvGetUnitDetOperationCompleted
            End If
            ' Starts fvGetUnitDet in the background with the same four arguments as the blocking
            ' form.
            Me.InvokeAsync("fvGetUnitDet", New Object() {sCons, code, Wusr, Wpwd}, Me.fvGetUnitDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUnitDetOperationCompleted(ByVal arg As Object)
            ' Raises fvGetUnitDetCompleted only when handlers exist.
            If (Not (Me.fvGetUnitDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUnitDetCompleted(Me, New fvGetUnitDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMasUserXSB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMasUserXSB(ByVal sName As String, ByVal sPwd As String, ByVal ImeNo As String, ByVal WsName As String, ByVal WsPwd As String) As String
            ' No connection value is sent here, unlike fvGetUser and fvGetUserX; ImeNo sits third,
            ' between the password and the service credentials.
            Dim results() As Object = Me.Invoke("fvGetMasUserXSB", New Object() {sName, sPwd, ImeNo, WsName, WsPwd})
            ' A single string comes back, cast directly.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMasUserXSBAsync(ByVal sName As String, ByVal sPwd As String, ByVal ImeNo As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.fvGetMasUserXSBAsync(sName, sPwd, ImeNo, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMasUserXSBAsync(ByVal sName As String, ByVal sPwd As String, ByVal ImeNo As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetMasUserXSBOperationCompleted Is Nothing) Then
                Me.fvGetMasUserXSBOperationCompleted = AddressOf Me.OnfvGetMasUserXSBOperationCompleted
            End If
            ' Same five arguments in the same order as the blocking fvGetMasUserXSB.
            Me.InvokeAsync("fvGetMasUserXSB", New Object() {sName, sPwd, ImeNo, WsName, WsPwd}, Me.fvGetMasUserXSBOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMasUserXSBOperationCompleted(ByVal arg As Object)
            ' fvGetMasUserXSBCompleted is raised only when at least one handler is attached.
            If (Not (Me.fvGetMasUserXSBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetMasUserXSBCompleted(Me, New fvGetMasUserXSBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUnitDetX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUnitDetX(ByVal sCons As String, ByVal code As Integer) As String
            ' Sends only two values, the connection string and the integer code, and receives a
            ' string instead of the DataSet that fvGetUnitDet returns.
            Dim results() As Object = Me.Invoke("fvGetUnitDetX", New Object() {sCons, code})
            ' The string result is returned as is, and Nothing comes back if the response carries
            ' no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUnitDetXAsync(ByVal sCons As String, ByVal code As Integer)
            ' Forwards to the user-state overload with Nothing.
            Me.fvGetUnitDetXAsync(sCons, code, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUnitDetXAsync(ByVal sCons As String, ByVal code As Integer, ByVal userState As Object)
            If (Me.fvGetUnitDetXOperationCompleted Is Nothing) Then
                Me.fvGetUnitDetXOperationCompleted = AddressOf Me.OnfvGetUnitDetXOperationCompleted
            End If
            ' Starts the two-argument fvGetUnitDetX call in the background, with its cached
            ' completion callback.
            Me.InvokeAsync("fvGetUnitDetX", New Object() {sCons, code}, Me.fvGetUnitDetXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUnitDetXOperationCompleted(ByVal arg As Object)
            ' The result of fvGetUnitDetX is delivered only to handlers attached before
            ' completion.
            If (Not (Me.fvGetUnitDetXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUnitDetXCompleted(Me, New fvGetUnitDetXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUnitDetXSB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUnitDetXSB(ByVal code As Integer, ByVal WsName As String, ByVal WsPwd As String) As String
            ' The integer code comes first and no connection value is sent; WsName and WsPwd
            ' follow in that order.
            Dim results() As Object = Me.Invoke("fvGetUnitDetXSB", New Object() {code, WsName, WsPwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUnitDetXSBAsync(ByVal code As Integer, ByVal WsName As String, ByVal WsPwd As String)
            ' No-user-state shortcut for fvGetUnitDetXSBAsync.
            Me.fvGetUnitDetXSBAsync(code, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUnitDetXSBAsync(ByVal code As Integer, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.fvGetUnitDetXSBOperationCompleted Is Nothing) Then
                Me.fvGetUnitDetXSBOperationCompleted = AddressOf Me.OnfvGetUnitDetXSBOperationCompleted
            End If
            ' Mirrors the blocking call's argument order so both forms serialize identically.
            Me.InvokeAsync("fvGetUnitDetXSB", New Object() {code, WsName, WsPwd}, Me.fvGetUnitDetXSBOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUnitDetXSBOperationCompleted(ByVal arg As Object)
            ' Raises fvGetUnitDetXSBCompleted when subscribed; otherwise the outcome is lost.
            If (Not (Me.fvGetUnitDetXSBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUnitDetXSBCompleted(Me, New fvGetUnitDetXSBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetYear", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetYear(ByVal sCons As String, ByVal Unit As Integer) As System.Data.DataSet
            ' Unit is an Integer, boxed after the connection string; for example, Unit 3 travels
            ' as the second array element.
            Dim results() As Object = Me.Invoke("fvGetYear", New Object() {sCons, Unit})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetYearAsync(ByVal sCons As String, ByVal Unit As Integer)
            ' Calls the three-argument overload with Nothing as user state.
            Me.fvGetYearAsync(sCons, Unit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetYearAsync(ByVal sCons As String, ByVal Unit As Integer, ByVal userState As Object)
            If (Me.fvGetYearOperationCompleted Is Nothing) Then
                Me.fvGetYearOperationCompleted = AddressOf Me.OnfvGetYearOperationCompleted
            End If
            ' Begins fvGetYear in the background; the DataSet arrives through
            ' OnfvGetYearOperationCompleted.
            Me.InvokeAsync("fvGetYear", New Object() {sCons, Unit}, Me.fvGetYearOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetYearOperationCompleted(ByVal arg As Object)
            ' Only subscribed handlers receive the fvGetYear result.
            If (Not (Me.fvGetYearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetYearCompleted(Me, New fvGetYearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUserPrevilage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUserPrevilage(ByVal sConnStr As String, ByVal sName As String, ByVal Modu As String, ByVal Type As String) As System.Data.DataSet
            ' Four strings are sent: the connection value, the user name, Modu and Type, in that
            ' order.
            Dim results() As Object = Me.Invoke("fvGetUserPrevilage", New Object() {sConnStr, sName, Modu, Type})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUserPrevilageAsync(ByVal sConnStr As String, ByVal sName As String, ByVal Modu As String, ByVal Type As String)
            ' Omits the user state by forwarding Nothing.
            Me.fvGetUserPrevilageAsync(sConnStr, sName, Modu, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUserPrevilageAsync(ByVal sConnStr As String, ByVal sName As String, ByVal Modu As String, ByVal Type As String, ByVal userState As Object)
            If (Me.fvGetUserPrevilageOperationCompleted Is Nothing) Then
                Me.fvGetUserPrevilageOperationCompleted = AddressOf Me.OnfvGetUserPrevilageOperationCompleted
            End If
            ' Uses the privilege lookup's cached callback so the completion raises
            ' fvGetUserPrevilageCompleted.
            Me.InvokeAsync("fvGetUserPrevilage", New Object() {sConnStr, sName, Modu, Type}, Me.fvGetUserPrevilageOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUserPrevilageOperationCompleted(ByVal arg As Object)
            ' Privilege results reach callers only through subscribed handlers.
            If (Not (Me.fvGetUserPrevilageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUserPrevilageCompleted(Me, New fvGetUserPrevilageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUserPrevilageALL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUserPrevilageALL(ByVal sConnStr As String, ByVal sName As String) As System.Data.DataSet
            ' Takes just the connection string and user name, with no module or type filter, and
            ' returns a DataSet.
            Dim results() As Object = Me.Invoke("fvGetUserPrevilageALL", New Object() {sConnStr, sName})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUserPrevilageALLAsync(ByVal sConnStr As String, ByVal sName As String)
            ' Passes Nothing as user state to the full overload.
            Me.fvGetUserPrevilageALLAsync(sConnStr, sName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUserPrevilageALLAsync(ByVal sConnStr As String, ByVal sName As String, ByVal userState As Object)
            ' Caches the handler for fvGetUserPrevilageALL on first use, like every other async
            ' method in this class.
            If (Me.fvGetUserPrevilageALLOperationCompleted Is Nothing) Then
                Me.fvGetUserPrevilageALLOperationCompleted = AddressOf Me.OnfvGetUserPrevilageALLOperationCompleted
            End If
            ' Starts the request and returns; its completion goes through the cached
            ' fvGetUserPrevilageALL callback.
            Me.InvokeAsync("fvGetUserPrevilageALL", New Object() {sConnStr, sName}, Me.fvGetUserPrevilageALLOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
