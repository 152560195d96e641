' Client-side SOAP proxy calls that send account master edits, customer and supplier additions, a
' lock check, a free query and several sales report requests to a remote web service over HTTP,
' and return its reply. Each operation comes in three forms. A blocking method calls Invoke and
' casts the first element of the returned array. An async overload without userState forwards
' Nothing to the full one. The full one builds a cached SendOrPostCallback on first use and starts
' InvokeAsync. When the reply arrives, the private handler wraps it in operation-specific event
' args and raises the matching Completed event, so handlers should be attached before the async
' call is started.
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
        ''' Completion callback for fbADD_CHE. It stays Nothing until the first fbADD_CHEAsync call,
        ''' and later async calls on this proxy instance reuse it.
        ''' </summary>
        Private fbADD_CHEOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fiDeleteAcmas, created on first async use and then kept for the
        ''' life of the proxy.
        ''' </summary>
        Private fiDeleteAcmasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CheckLocked, created on first async use and kept for the life of
        ''' the proxy.
        ''' </summary>
        Private CheckLockedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fbAddAcmas. Each callback field belongs to a single operation,
        ''' so pending calls of different operations do not share one.
        ''' </summary>
        Private fbAddAcmasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fbAddSupmas, assigned the first time fbAddSupmasAsync runs.
        ''' </summary>
        Private fbAddSupmasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fbAddCusmas, assigned the first time fbAddCusmasAsync runs.
        ''' </summary>
        Private fbAddCusmasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fvGetRepsales, assigned on its first asynchronous call.
        ''' </summary>
        Private fvGetRepsalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fvGetMonthsales, assigned on its first asynchronous call.
        ''' </summary>
        Private fvGetMonthsalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fvGetAQUERY, assigned on its first asynchronous call.
        ''' </summary>
        Private fvGetAQUERYOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fvGetCussales, assigned on its first asynchronous call.
        ''' </summary>
        Private fvGetCussalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fvGetProCusMthsales, assigned on its first asynchronous call.
        ''' </summary>
        Private fvGetProCusMthsalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fvGetREPCusPROsales, assigned on its first asynchronous call.
        ''' </summary>
        Private fvGetREPCusPROsalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for fvGetBillGp. It is set by fvGetBillGpAsync at the end of the
        ''' class.
        ''' </summary>
        Private fvGetBillGpOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Document/literal wrapped binding: the two arguments travel as child elements of one
        ''' element named after the operation, and the SOAP action header is the first attribute
        ''' argument. Parameter names therefore become element names on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADD_CHE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADD_CHE(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' Invoke blocks until the reply arrives and finds this method's SOAP metadata by the
            ' name string. The name must match this method exactly, and the array must follow the
            ' declared parameter order. A server fault surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("fbADD_CHE", New Object() {Ts, sCons})
            ' The return value is element 0 of the results array. If the reply carries no value,
            ' CType(Nothing, Boolean) yields False, which cannot be told apart from a real False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completion handler cannot
        ''' tell this call apart from other calls started the same way.
        ''' </summary>
        Public Overloads Sub fbADD_CHEAsync(ByVal Ts As String, ByVal sCons As String)
            Me.fbADD_CHEAsync(Ts, sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based asynchronous form. It returns at once, and the outcome comes back only
        ''' through the fbADD_CHECompleted event.
        ''' </summary>
        Public Overloads Sub fbADD_CHEAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            ' The delegate is built once and cached, so repeated calls do not allocate a new
            ' callback each time.
            If (Me.fbADD_CHEOperationCompleted Is Nothing) Then
                Me.fbADD_CHEOperationCompleted = AddressOf Me.OnfbADD_CHEOperationCompleted
            End If
            ' InvokeAsync reuses the metadata of the synchronous method with the same name, so
            ' renaming either one breaks both. userState travels unchanged to the completion args
            ' and can also be passed to CancelAsync to cancel this call.
            Me.InvokeAsync("fbADD_CHE", New Object() {Ts, sCons}, Me.fbADD_CHEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class posts the finished call through the cached SendOrPostCallback.
        ''' This lets the event fire on the synchronization context the call started from.
        ''' </summary>
        Private Sub OnfbADD_CHEOperationCompleted(ByVal arg As Object)
            ' If nobody has subscribed, the reply is dropped, including any error, and no
            ' exception reaches the caller.
            If (Not (Me.fbADD_CHECompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here, so this cast
                ' expects that exact type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array, the error, the cancel flag and the caller's state are
                ' handed on. Handlers should check Error and Cancelled before reading any result.
                RaiseEvent fbADD_CHECompleted(Me, New fbADD_CHECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding, for the fiDeleteAcmas operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeleteAcmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeleteAcmas(ByVal sCons As String, ByVal sCode As String) As Short
            ' The connection text comes first and the code second, matching the declared parameter
            ' order the serializer expects.
            Dim results() As Object = Me.Invoke("fiDeleteAcmas", New Object() {sCons, sCode})
            ' The Short reply is cast as is. An empty reply becomes 0, so callers cannot tell "no
            ' value" from a genuine 0 count or status.
            Return CType(results(0),Short)
        End Function
        
        ''' <summary>
        ''' Shorthand that starts the delete with no userState.
        ''' </summary>
        Public Overloads Sub fiDeleteAcmasAsync(ByVal sCons As String, ByVal sCode As String)
            Me.fiDeleteAcmasAsync(sCons, sCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts fiDeleteAcmas without blocking. The result or fault is delivered only through
        ''' fiDeleteAcmasCompleted.
        ''' </summary>
        Public Overloads Sub fiDeleteAcmasAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            ' The callback is created on first use only.
            If (Me.fiDeleteAcmasOperationCompleted Is Nothing) Then
                Me.fiDeleteAcmasOperationCompleted = AddressOf Me.OnfiDeleteAcmasOperationCompleted
            End If
            ' The operation name string must stay identical to the synchronous method's name,
            ' because the base class looks the metadata up by that name.
            Me.InvokeAsync("fiDeleteAcmas", New Object() {sCons, sCode}, Me.fiDeleteAcmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for fiDeleteAcmas, entered from the base class after the reply or
        ''' failure.
        ''' </summary>
        Private Sub OnfiDeleteAcmasOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the outcome is discarded silently.
            If (Not (Me.fiDeleteAcmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is wrapped unconverted, so any cast to Short happens in
                ' the event args, not here.
                RaiseEvent fiDeleteAcmasCompleted(Me, New fiDeleteAcmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding for CheckLocked. It takes three string parts in the request
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckLocked", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLocked(ByVal sCons As String, ByVal sCode As String, ByVal Usr As String) As Double
            ' Usr goes third, after the connection text and the code. Swapping the order would
            ' send values under the wrong element names.
            Dim results() As Object = Me.Invoke("CheckLocked", New Object() {sCons, sCode, Usr})
            ' The reply is read as a Double. A missing value turns into 0.0 through CType.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Overload that omits userState and forwards Nothing.
        ''' </summary>
        Public Overloads Sub CheckLockedAsync(ByVal sCons As String, ByVal sCode As String, ByVal Usr As String)
            Me.CheckLockedAsync(sCons, sCode, Usr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking lock check. Its result arrives through CheckLockedCompleted.
        ''' </summary>
        Public Overloads Sub CheckLockedAsync(ByVal sCons As String, ByVal sCode As String, ByVal Usr As String, ByVal userState As Object)
            ' The callback is built once per proxy instance and reused afterwards.
            If (Me.CheckLockedOperationCompleted Is Nothing) Then
                Me.CheckLockedOperationCompleted = AddressOf Me.OnCheckLockedOperationCompleted
            End If
            ' The argument array must mirror CheckLocked's parameter list in count and order.
            Me.InvokeAsync("CheckLocked", New Object() {sCons, sCode, Usr}, Me.CheckLockedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class when the asynchronous lock check finishes or fails.
        ''' </summary>
        Private Sub OnCheckLockedOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached, and otherwise the result is
            ' lost.
            If (Not (Me.CheckLockedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is non-null when the request failed, and Cancelled is set after
                ' CancelAsync with this call's userState.
                RaiseEvent CheckLockedCompleted(Me, New CheckLockedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding for fbAddAcmas.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddAcmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddAcmas(ByVal sCons As String, ByVal Xsl As String) As Boolean
            ' Xsl is sent as plain string content, and the client does no parsing or validation of
            ' it before sending.
            Dim results() As Object = Me.Invoke("fbAddAcmas", New Object() {sCons, Xsl})
            ' The Boolean reply is taken from element 0. An absent value reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts fbAddAcmas with no user state attached.
        ''' </summary>
        Public Overloads Sub fbAddAcmasAsync(ByVal sCons As String, ByVal Xsl As String)
            Me.fbAddAcmasAsync(sCons, Xsl, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fbAddAcmas. The call returns before the server answers.
        ''' </summary>
        Public Overloads Sub fbAddAcmasAsync(ByVal sCons As String, ByVal Xsl As String, ByVal userState As Object)
            ' The delegate is created lazily on the first async request.
            If (Me.fbAddAcmasOperationCompleted Is Nothing) Then
                Me.fbAddAcmasOperationCompleted = AddressOf Me.OnfbAddAcmasOperationCompleted
            End If
            ' Uses the same two-argument order as the synchronous fbAddAcmas.
            Me.InvokeAsync("fbAddAcmas", New Object() {sCons, Xsl}, Me.fbAddAcmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fbAddAcmas.
        ''' </summary>
        Private Sub OnfbAddAcmasOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the result is ignored.
            If (Not (Me.fbAddAcmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and state are forwarded into the specific event
                ' args.
                RaiseEvent fbAddAcmasCompleted(Me, New fbAddAcmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding for fbAddSupmas.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSupmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddSupmas(ByVal sCons As String, ByVal Xsl As String) As String
            ' Connection text first, then Xsl, in the declared order.
            Dim results() As Object = Me.Invoke("fbAddSupmas", New Object() {sCons, Xsl})
            ' Unlike the other fb calls shown, this one returns a String. A missing reply stays
            ' Nothing rather than becoming an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand for the full async overload with no state.
        ''' </summary>
        Public Overloads Sub fbAddSupmasAsync(ByVal sCons As String, ByVal Xsl As String)
            Me.fbAddSupmasAsync(sCons, Xsl, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking supplier addition. Its outcome arrives through fbAddSupmasCompleted.
        ''' </summary>
        Public Overloads Sub fbAddSupmasAsync(ByVal sCons As String, ByVal Xsl As String, ByVal userState As Object)
            ' The callback is created once and reused.
            If (Me.fbAddSupmasOperationCompleted Is Nothing) Then
                Me.fbAddSupmasOperationCompleted = AddressOf Me.OnfbAddSupmasOperationCompleted
            End If
            ' The name and argument order must match the synchronous fbAddSupmas.
            Me.InvokeAsync("fbAddSupmas", New Object() {sCons, Xsl}, Me.fbAddSupmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Entered by the base class once fbAddSupmas completes.
        ''' </summary>
        Private Sub OnfbAddSupmasOperationCompleted(ByVal arg As Object)
            ' The event is raised only when someone listens.
            If (Not (Me.fbAddSupmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed over together with the error, the cancel flag
                ' and the state.
                RaiseEvent fbAddSupmasCompleted(Me, New fbAddSupmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding with nine string fields, each serialized under its parameter
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddCusmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddCusmas(ByVal sCons As String, ByVal Cuname As String, ByVal Cuad1 As String, ByVal Cuad2 As String, ByVal Cuad3 As String, ByVal Place As String, ByVal Stno As String, ByVal Salesmancode As String, ByVal Phone As String) As Boolean
            ' The nine values are placed in the array in exactly the declared order. For example,
            ' Phone must stay ninth, or it would be sent under another field's element.
            Dim results() As Object = Me.Invoke("fbAddCusmas", New Object() {sCons, Cuname, Cuad1, Cuad2, Cuad3, Place, Stno, Salesmancode, Phone})
            ' The Boolean is read from element 0. No reply value means False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards all nine fields plus Nothing as userState.
        ''' </summary>
        Public Overloads Sub fbAddCusmasAsync(ByVal sCons As String, ByVal Cuname As String, ByVal Cuad1 As String, ByVal Cuad2 As String, ByVal Cuad3 As String, ByVal Place As String, ByVal Stno As String, ByVal Salesmancode As String, ByVal Phone As String)
            Me.fbAddCusmasAsync(sCons, Cuname, Cuad1, Cuad2, Cuad3, Place, Stno, Salesmancode, Phone, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of fbAddCusmas with a caller-supplied userState.
        ''' </summary>
        Public Overloads Sub fbAddCusmasAsync(ByVal sCons As String, ByVal Cuname As String, ByVal Cuad1 As String, ByVal Cuad2 As String, ByVal Cuad3 As String, ByVal Place As String, ByVal Stno As String, ByVal Salesmancode As String, ByVal Phone As String, ByVal userState As Object)
            ' The callback is built on first use.
            If (Me.fbAddCusmasOperationCompleted Is Nothing) Then
                Me.fbAddCusmasOperationCompleted = AddressOf Me.OnfbAddCusmasOperationCompleted
            End If
            ' The argument array duplicates the synchronous one, so a parameter added to one must
            ' also be added to the other.
            Me.InvokeAsync("fbAddCusmas", New Object() {sCons, Cuname, Cuad1, Cuad2, Cuad3, Place, Stno, Salesmancode, Phone}, Me.fbAddCusmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of fbAddCusmas.
        ''' </summary>
        Private Sub OnfbAddCusmasOperationCompleted(ByVal arg As Object)
            ' Without subscribers the outcome, including an error, goes nowhere.
            If (Not (Me.fbAddCusmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive all four pieces of the finished call.
                RaiseEvent fbAddCusmasCompleted(Me, New fbAddCusmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding for a report that returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRepsales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRepsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The date bounds are sent as the caller's strings with no client-side formatting, so
            ' they must already be in whatever form the server accepts. The user name and password
            ' travel in the request body with every call.
            Dim results() As Object = Me.Invoke("fvGetRepsales", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd})
            ' The deserialized DataSet is returned. It is Nothing if the reply holds no value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the report with no user state.
        ''' </summary>
        Public Overloads Sub fvGetRepsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String)
            Me.fvGetRepsalesAsync(Scon, Dtfr, Dtto, Brcod, Wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous report request. The DataSet arrives through fvGetRepsalesCompleted.
        ''' </summary>
        Public Overloads Sub fvGetRepsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is created lazily once.
            If (Me.fvGetRepsalesOperationCompleted Is Nothing) Then
                Me.fvGetRepsalesOperationCompleted = AddressOf Me.OnfvGetRepsalesOperationCompleted
            End If
            ' The argument array follows the six-parameter order of fvGetRepsales.
            Me.InvokeAsync("fvGetRepsales", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd}, Me.fvGetRepsalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetRepsales.
        ''' </summary>
        Private Sub OnfvGetRepsalesOperationCompleted(ByVal arg As Object)
            ' The DataSet is dropped when no handler is attached.
            If (Not (Me.fvGetRepsalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed on unconverted.
                RaiseEvent fvGetRepsalesCompleted(Me, New fvGetRepsalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding for an eight-parameter report.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMonthsales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMonthsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Cucod As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Repcod and Cucod sit between the branch code and the credentials, mirroring the
            ' declared order.
            Dim results() As Object = Me.Invoke("fvGetMonthsales", New Object() {Scon, Dtfr, Dtto, Brcod, Repcod, Cucod, Wusr, wpwd})
            ' The reply is cast to DataSet. Nothing passes straight through.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Shorthand that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetMonthsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Cucod As String, ByVal Wusr As String, ByVal wpwd As String)
            Me.fvGetMonthsalesAsync(Scon, Dtfr, Dtto, Brcod, Repcod, Cucod, Wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking fvGetMonthsales. The result comes through its Completed event.
        ''' </summary>
        Public Overloads Sub fvGetMonthsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Cucod As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is built only once.
            If (Me.fvGetMonthsalesOperationCompleted Is Nothing) Then
                Me.fvGetMonthsalesOperationCompleted = AddressOf Me.OnfvGetMonthsalesOperationCompleted
            End If
            ' Eight arguments go in the same order as the synchronous method.
            Me.InvokeAsync("fvGetMonthsales", New Object() {Scon, Dtfr, Dtto, Brcod, Repcod, Cucod, Wusr, wpwd}, Me.fvGetMonthsalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the fvGetMonthsales call finishes.
        ''' </summary>
        Private Sub OnfvGetMonthsalesOperationCompleted(ByVal arg As Object)
            ' The event is raised only if a handler exists.
            If (Not (Me.fvGetMonthsalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, the cancel flag and the state accompany the results.
                RaiseEvent fvGetMonthsalesCompleted(Me, New fvGetMonthsalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding for fvGetAQUERY, which takes query text and credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAQUERY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAQUERY(ByVal sCons As String, ByVal Qry As String, ByVal USR As String, ByVal pwd As String) As System.Data.DataSet
            ' Qry is sent verbatim as a string element. The client does no checking of its
            ' contents.
            Dim results() As Object = Me.Invoke("fvGetAQUERY", New Object() {sCons, Qry, USR, pwd})
            ' The DataSet comes from element 0, or is Nothing if absent.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts fvGetAQUERY with no state object.
        ''' </summary>
        Public Overloads Sub fvGetAQUERYAsync(ByVal sCons As String, ByVal Qry As String, ByVal USR As String, ByVal pwd As String)
            Me.fvGetAQUERYAsync(sCons, Qry, USR, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous query. The DataSet arrives via fvGetAQUERYCompleted.
        ''' </summary>
        Public Overloads Sub fvGetAQUERYAsync(ByVal sCons As String, ByVal Qry As String, ByVal USR As String, ByVal pwd As String, ByVal userState As Object)
            ' The callback is created on demand.
            If (Me.fvGetAQUERYOperationCompleted Is Nothing) Then
                Me.fvGetAQUERYOperationCompleted = AddressOf Me.OnfvGetAQUERYOperationCompleted
            End If
            ' Four arguments, in the declared order.
            Me.InvokeAsync("fvGetAQUERY", New Object() {sCons, Qry, USR, pwd}, Me.fvGetAQUERYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetAQUERY.
        ''' </summary>
        Private Sub OnfvGetAQUERYOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned data is lost.
            If (Not (Me.fvGetAQUERYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values are wrapped into the specific event args.
                RaiseEvent fvGetAQUERYCompleted(Me, New fvGetAQUERYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding, with the same six-parameter shape as fvGetRepsales.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCussales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCussales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The parameter order is identical to fvGetRepsales, but the operation name selects a
            ' different server method.
            Dim results() As Object = Me.Invoke("fvGetCussales", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd})
            ' Returns the DataSet, or Nothing for an empty reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetCussalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String)
            Me.fvGetCussalesAsync(Scon, Dtfr, Dtto, Brcod, Wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking fvGetCussales.
        ''' </summary>
        Public Overloads Sub fvGetCussalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is cached after first creation.
            If (Me.fvGetCussalesOperationCompleted Is Nothing) Then
                Me.fvGetCussalesOperationCompleted = AddressOf Me.OnfvGetCussalesOperationCompleted
            End If
            ' The name string must equal the synchronous method name for the metadata lookup.
            Me.InvokeAsync("fvGetCussales", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd}, Me.fvGetCussalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of fvGetCussales.
        ''' </summary>
        Private Sub OnfvGetCussalesOperationCompleted(ByVal arg As Object)
            ' The event fires only with listeners attached.
            If (Not (Me.fvGetCussalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw outcome is packaged for subscribers.
                RaiseEvent fvGetCussalesCompleted(Me, New fvGetCussalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding, sharing the six-parameter layout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetProCusMthsales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetProCusMthsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Six strings go in the declared order.
            Dim results() As Object = Me.Invoke("fvGetProCusMthsales", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd})
            ' The reply is cast to DataSet. Absent data becomes Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Shorthand overload without userState.
        ''' </summary>
        Public Overloads Sub fvGetProCusMthsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String)
            Me.fvGetProCusMthsalesAsync(Scon, Dtfr, Dtto, Brcod, Wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fvGetProCusMthsales request.
        ''' </summary>
        Public Overloads Sub fvGetProCusMthsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is assigned once per proxy.
            If (Me.fvGetProCusMthsalesOperationCompleted Is Nothing) Then
                Me.fvGetProCusMthsalesOperationCompleted = AddressOf Me.OnfvGetProCusMthsalesOperationCompleted
            End If
            ' The argument list mirrors the synchronous call.
            Me.InvokeAsync("fvGetProCusMthsales", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd}, Me.fvGetProCusMthsalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for fvGetProCusMthsales.
        ''' </summary>
        Private Sub OnfvGetProCusMthsalesOperationCompleted(ByVal arg As Object)
            ' Results are ignored without a handler.
            If (Not (Me.fvGetProCusMthsalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and state are forwarded.
                RaiseEvent fvGetProCusMthsalesCompleted(Me, New fvGetProCusMthsalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding with an extra Rep element among the parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetREPCusPROsales", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetREPCusPROsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Rep comes fifth, just before the credentials.
            Dim results() As Object = Me.Invoke("fvGetREPCusPROsales", New Object() {Scon, Dtfr, Dtto, Brcod, Rep, Wusr, wpwd})
            ' The DataSet is taken from element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetREPCusPROsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String)
            Me.fvGetREPCusPROsalesAsync(Scon, Dtfr, Dtto, Brcod, Rep, Wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking fvGetREPCusPROsales.
        ''' </summary>
        Public Overloads Sub fvGetREPCusPROsalesAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is created only on first use.
            If (Me.fvGetREPCusPROsalesOperationCompleted Is Nothing) Then
                Me.fvGetREPCusPROsalesOperationCompleted = AddressOf Me.OnfvGetREPCusPROsalesOperationCompleted
            End If
            ' The seven arguments follow the synchronous order.
            Me.InvokeAsync("fvGetREPCusPROsales", New Object() {Scon, Dtfr, Dtto, Brcod, Rep, Wusr, wpwd}, Me.fvGetREPCusPROsalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetREPCusPROsales.
        ''' </summary>
        Private Sub OnfvGetREPCusPROsalesOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without subscribers.
            If (Not (Me.fvGetREPCusPROsalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four completion values are wrapped into the event args.
                RaiseEvent fvGetREPCusPROsalesCompleted(Me, New fvGetREPCusPROsalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal binding for fvGetBillGp.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBillGp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBillGp(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Six strings go in the declared order, with the credentials last.
            Dim results() As Object = Me.Invoke("fvGetBillGp", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd})
            ' Returns the DataSet, or Nothing when the reply is empty.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts fvGetBillGp with no user state.
        ''' </summary>
        Public Overloads Sub fvGetBillGpAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String)
            Me.fvGetBillGpAsync(Scon, Dtfr, Dtto, Brcod, Wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous fvGetBillGp. It returns immediately, and the outcome is reported through
        ''' the callback.
        ''' </summary>
        Public Overloads Sub fvGetBillGpAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback is built once and reused for later calls.
            If (Me.fvGetBillGpOperationCompleted Is Nothing) Then
                Me.fvGetBillGpOperationCompleted = AddressOf Me.OnfvGetBillGpOperationCompleted
            End If
            ' Uses the same operation name and argument order as the synchronous fvGetBillGp.
            Me.InvokeAsync("fvGetBillGp", New Object() {Scon, Dtfr, Dtto, Brcod, Wusr, wpwd}, Me.fvGetBillGpOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
