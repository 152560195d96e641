' Client-side SOAP proxy members that call twelve remote operations on a web service, each
' returning a DataSet except Add_CHRCT, which returns a String. Every operation comes in three
' shapes: a blocking function that calls Invoke and casts the reply, a short Async overload that
' forwards with a Nothing user state, and a full Async overload that lazily creates a
' per-operation SendOrPostCallback and hands it to InvokeAsync. When a reply arrives, the matching
' private On...OperationCompleted handler wraps the base class's InvokeCompletedEventArgs in an
' operation-specific event args object and raises the matching Completed event. The only state
' these members share is the set of cached callback fields, one per operation, which last for the
' life of the proxy instance.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for the asynchronous fvGetCHRTN call. It starts as Nothing,
        ''' is assigned on the first fvGetCHRTNAsync call, and is reused for every later call on
        ''' this instance. Each field below follows the same pattern, with one field per operation.
        ''' </summary>
        Private fvGetCHRTNOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCHRCTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCASHRCTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field drops the fv prefix to match the Add_CHRCT operation name. Its handler is
        ''' OnAdd_CHRCTOperationCompleted, so a rename must change the field, the handler and the
        ''' AddressOf in Add_CHRCTAsync together.
        ''' </summary>
        Private Add_CHRCTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callbacks from here to fvGetLEDGER serve operations whose synchronous forms take
        ''' Brcod ByRef. The fvGetAcbal callback below serves an operation that takes it ByVal.
        ''' </summary>
        Private fvGetDaytrnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetDayBook4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalesSumDayBook4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSalesRtnSumDayBook4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCOLSUMDayBook4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetSUPPAYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetLEDGEROperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetAcbalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The SoapAction and the request and response namespaces must match what the service
        ''' expects. Literal use with Wrapped style serializes the arguments in order as child
        ''' elements of a wrapper element named after the operation, and the element names come from
        ''' the parameter names. Renaming a parameter therefore changes what goes on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCHRTN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCHRTN(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String) As System.Data.DataSet
            ' Invoke blocks until the reply has been parsed. The object array must list the
            ' arguments in the same order as this method's parameters, because the base class
            ' pairs each value with the parameter metadata by position. A SOAP fault returned by
            ' the service surfaces here as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("fvGetCHRTN", New Object() {sc, DVn, Brcod})
            ' results(0) holds the operation's return value. If the reply carries no DataSet,
            ' CType yields Nothing, so callers must check the result before reading its tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as the user state. The Completed handler then sees Nothing in UserState
        ''' and must rely on other context to know which request answered.
        ''' </summary>
        Public Overloads Sub fvGetCHRTNAsync(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String)
            Me.fvGetCHRTNAsync(sc, DVn, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' The base class uses userState to tell outstanding asynchronous calls apart, so calls
        ''' that are in flight at the same time need distinct state objects. The same object comes
        ''' back to the handler as UserState.
        ''' </summary>
        Public Overloads Sub fvGetCHRTNAsync(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String, ByVal userState As Object)
            ' The delegate is built only on the first asynchronous call. Proxies that never use
            ' the asynchronous path never allocate it, and later calls reuse the same instance.
            If (Me.fvGetCHRTNOperationCompleted Is Nothing) Then
                Me.fvGetCHRTNOperationCompleted = AddressOf Me.OnfvGetCHRTNOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class captures the caller's synchronization
            ' context and posts the callback through it, so on a UI thread that has such a
            ' context, the Completed event runs on that thread.
            Me.InvokeAsync("fvGetCHRTN", New Object() {sc, DVn, Brcod}, Me.fvGetCHRTNOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the call finishes, whether it succeeded, failed or was cancelled. The base
        ''' class passes arg as an InvokeCompletedEventArgs, and the cast below relies on that.
        ''' </summary>
        Private Sub OnfvGetCHRTNOperationCompleted(ByVal arg As Object)
            ' fvGetCHRTNCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the fvGetCHRTNCompleted event. When no handler is attached, the reply and any error
            ' are dropped without notice.
            If (Not (Me.fvGetCHRTNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. When Error
                ' is set, the results carry no usable reply, so handlers should look at Error
                ' first.
                RaiseEvent fvGetCHRTNCompleted(Me, New fvGetCHRTNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as fvGetCHRTN (sc, DVn, Brcod), sent under a different SoapAction.
        ''' The two differ on the wire by operation name and namespace action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCHRCT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCHRCT(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String) As System.Data.DataSet
            ' The string passed to Invoke must equal this method's name, because the base class
            ' finds this method by that name to get its parameter and return metadata.
            Dim results() As Object = Me.Invoke("fvGetCHRCT", New Object() {sc, DVn, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetCHRCTAsync(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String)
            Me.fvGetCHRCTAsync(sc, DVn, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCHRCTAsync(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetCHRCTOperationCompleted Is Nothing) Then
                Me.fvGetCHRCTOperationCompleted = AddressOf Me.OnfvGetCHRCTOperationCompleted
            End If
            ' Uses the callback cached in fvGetCHRCTOperationCompleted. Pending fvGetCHRTN and
            ' fvGetCHRCT calls can overlap without sharing a handler.
            Me.InvokeAsync("fvGetCHRCT", New Object() {sc, DVn, Brcod}, Me.fvGetCHRCTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCHRCTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCHRCTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises fvGetCHRCTCompleted with a result array whose first slot is the DataSet
                ' returned by the service.
                RaiseEvent fvGetCHRCTCompleted(Me, New fvGetCHRCTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third operation with the sc, DVn, Brcod request shape; only the operation name
        ''' distinguishes it from the two above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCASHRCT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCASHRCT(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String) As System.Data.DataSet
            ' DVn travels as an XML double. For example, 1250 is written as 1250 and 1250.5 keeps
            ' its fraction, so the service receives the numeric value rather than any caller-side
            ' text formatting.
            Dim results() As Object = Me.Invoke("fvGetCASHRCT", New Object() {sc, DVn, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetCASHRCTAsync(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String)
            Me.fvGetCASHRCTAsync(sc, DVn, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCASHRCTAsync(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetCASHRCTOperationCompleted Is Nothing) Then
                Me.fvGetCASHRCTOperationCompleted = AddressOf Me.OnfvGetCASHRCTOperationCompleted
            End If
            ' Like the other asynchronous calls, this passes the same argument array that the
            ' synchronous form builds, so both paths send identical requests.
            Me.InvokeAsync("fvGetCASHRCT", New Object() {sc, DVn, Brcod}, Me.fvGetCASHRCTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCASHRCTOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCASHRCTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler builds a fresh fvGetCASHRCTCompletedEventArgs for each completion,
                ' so results from one call never leak into another call's event.
                RaiseEvent fvGetCASHRCTCompleted(Me, New fvGetCASHRCTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Nine arguments are sent in the order VN, Brcod, Usr, HXS, EDITFLG, DXS, Wsname, Wpwd,
        ''' sCons. EDITFLG travels as an XML int and VN as a double. All the others are strings, so
        ''' any structured content in HXS or DXS must already be serialized as text by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Add_CHRCT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Add_CHRCT(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
            Dim results() As Object = Me.Invoke("Add_CHRCT", New Object() {VN, Brcod, Usr, HXS, EDITFLG, DXS, Wsname, Wpwd, sCons})
            ' This is the one operation here whose reply is a String rather than a DataSet. A
            ' missing reply value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state and keeps all nine arguments in the synchronous
        ''' order.
        ''' </summary>
        Public Overloads Sub Add_CHRCTAsync(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String)
            Me.Add_CHRCTAsync(VN, Brcod, Usr, HXS, EDITFLG, DXS, Wsname, Wpwd, sCons, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full overload must keep the same parameter order as Add_CHRCT, because the array
        ''' built below is matched by position against the synchronous method's parameters.
        ''' </summary>
        Public Overloads Sub Add_CHRCTAsync(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String, ByVal userState As Object)
            If (Me.Add_CHRCTOperationCompleted Is Nothing) Then
                Me.Add_CHRCTOperationCompleted = AddressOf Me.OnAdd_CHRCTOperationCompleted
            End If
            Me.InvokeAsync("Add_CHRCT", New Object() {VN, Brcod, Usr, HXS, EDITFLG, DXS, Wsname, Wpwd, sCons}, Me.Add_CHRCTOperationCompleted, userState)
        End Sub
        
        Private Sub OnAdd_CHRCTOperationCompleted(ByVal arg As Object)
            If (Not (Me.Add_CHRCTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply reaches the handler as the first entry of Results inside the
                ' event args.
                RaiseEvent Add_CHRCTCompleted(Me, New Add_CHRCTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here Brcod is ByRef, so the service returns it as an extra output next to the DataSet.
        ''' FromDt and ToDt are plain strings: the proxy neither converts nor checks them, so the
        ''' date format is whatever the caller supplies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDaytrn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDaytrn(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String) As System.Data.DataSet
            ' The reply array has two slots: results(0) for the DataSet and results(1) for the
            ' returned Brcod.
            Dim results() As Object = Me.Invoke("fvGetDaytrn", New Object() {sConnStr, FromDt, ToDt, Brcod})
            ' Example: if the caller passes a variable holding one code and the service answers
            ' with a different string, the variable holds the new string after the call. If the
            ' caller passes a literal or a property instead, Visual Basic writes the value into a
            ' temporary and it is lost.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes Brcod ByVal because it returns before any reply exists. The
        ''' returned value reaches the handler only through the results array.
        ''' </summary>
        Public Overloads Sub fvGetDaytrnAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetDaytrnAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetDaytrnAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetDaytrnOperationCompleted Is Nothing) Then
                Me.fvGetDaytrnOperationCompleted = AddressOf Me.OnfvGetDaytrnOperationCompleted
            End If
            ' Brcod is sent in the same fourth position as in the synchronous request, so the
            ' service sees the same input either way.
            Me.InvokeAsync("fvGetDaytrn", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetDaytrnOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDaytrnOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetDaytrnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results holds both the DataSet and the returned Brcod. The whole
                ' array is passed on, so both values travel to the handler.
                RaiseEvent fvGetDaytrnCompleted(Me, New fvGetDaytrnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as fvGetDaytrn with CASHCOD appended after Brcod. CASHCOD must stay last in both
        ''' the signature and the object array, because position ties each value to its parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDayBook4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDayBook4(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal CASHCOD As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD})
            ' Brcod is written back before returning. Without this line the DataSet would still be
            ' returned, but the caller's variable would keep its old value.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String)
            Me.fvGetDayBook4Async(sConnStr, FromDt, ToDt, Brcod, CASHCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvGetDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String, ByVal userState As Object)
            If (Me.fvGetDayBook4OperationCompleted Is Nothing) Then
                Me.fvGetDayBook4OperationCompleted = AddressOf Me.OnfvGetDayBook4OperationCompleted
            End If
            ' The asynchronous path sends CASHCOD as well. The Brcod returned by the service
            ' arrives later, in the results passed to OnfvGetDayBook4OperationCompleted.
            Me.InvokeAsync("fvGetDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD}, Me.fvGetDayBook4OperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDayBook4OperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetDayBook4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDayBook4Completed(Me, New fvGetDayBook4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fvGetSalesSumDayBook4, fvGetSalesRtnSumDayBook4 and fvGetCOLSUMDayBook4 share
        ''' fvGetDayBook4's parameter list and ByRef handling. They differ only in the operation
        ''' name used in the attribute, in Invoke and in InvokeAsync.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalesSumDayBook4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalesSumDayBook4(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal CASHCOD As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetSalesSumDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD})
            ' results(1) carries the Brcod echoed by the service, exactly as in fvGetDayBook4.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSalesSumDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String)
            Me.fvGetSalesSumDayBook4Async(sConnStr, FromDt, ToDt, Brcod, CASHCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvGetSalesSumDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String, ByVal userState As Object)
            If (Me.fvGetSalesSumDayBook4OperationCompleted Is Nothing) Then
                Me.fvGetSalesSumDayBook4OperationCompleted = AddressOf Me.OnfvGetSalesSumDayBook4OperationCompleted
            End If
            ' Each DayBook4 variant has its own cached callback, so several of them can be pending
            ' at once and each completion raises only its own event.
            Me.InvokeAsync("fvGetSalesSumDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD}, Me.fvGetSalesSumDayBook4OperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSalesSumDayBook4OperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSalesSumDayBook4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSalesSumDayBook4Completed(Me, New fvGetSalesSumDayBook4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalesRtnSumDayBook4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalesRtnSumDayBook4(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal CASHCOD As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetSalesRtnSumDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD})
            ' The returned Brcod overwrites the caller's variable here too, so reusing one
            ' variable across these calls carries the last service response forward.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSalesRtnSumDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String)
            Me.fvGetSalesRtnSumDayBook4Async(sConnStr, FromDt, ToDt, Brcod, CASHCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvGetSalesRtnSumDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String, ByVal userState As Object)
            If (Me.fvGetSalesRtnSumDayBook4OperationCompleted Is Nothing) Then
                Me.fvGetSalesRtnSumDayBook4OperationCompleted = AddressOf Me.OnfvGetSalesRtnSumDayBook4OperationCompleted
            End If
            ' The request array matches the synchronous one element for element, including CASHCOD
            ' in the fifth position.
            Me.InvokeAsync("fvGetSalesRtnSumDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD}, Me.fvGetSalesRtnSumDayBook4OperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSalesRtnSumDayBook4OperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSalesRtnSumDayBook4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSalesRtnSumDayBook4Completed(Me, New fvGetSalesRtnSumDayBook4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCOLSUMDayBook4", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCOLSUMDayBook4(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal CASHCOD As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetCOLSUMDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD})
            ' If the service sends back no Brcod, this assignment sets the caller's variable to
            ' Nothing rather than leaving it unchanged.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetCOLSUMDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String)
            Me.fvGetCOLSUMDayBook4Async(sConnStr, FromDt, ToDt, Brcod, CASHCOD, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCOLSUMDayBook4Async(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal CASHCOD As String, ByVal userState As Object)
            ' This callback belongs to fvGetCOLSUMDayBook4 alone. Starting this call never
            ' replaces the delegates used by the other DayBook4 operations.
            If (Me.fvGetCOLSUMDayBook4OperationCompleted Is Nothing) Then
                Me.fvGetCOLSUMDayBook4OperationCompleted = AddressOf Me.OnfvGetCOLSUMDayBook4OperationCompleted
            End If
            Me.InvokeAsync("fvGetCOLSUMDayBook4", New Object() {sConnStr, FromDt, ToDt, Brcod, CASHCOD}, Me.fvGetCOLSUMDayBook4OperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCOLSUMDayBook4OperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCOLSUMDayBook4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion raises fvGetCOLSUMDayBook4Completed with both the DataSet and the
                ' returned Brcod in the results.
                RaiseEvent fvGetCOLSUMDayBook4Completed(Me, New fvGetCOLSUMDayBook4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-argument shape with ByRef Brcod as fvGetDaytrn, sent under its own SoapAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSUPPAY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSUPPAY(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetSUPPAY", New Object() {sConnStr, FromDt, ToDt, Brcod})
            ' The write-back follows the same two-slot reply layout as the other ByRef operations.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetSUPPAYAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String)
            Me.fvGetSUPPAYAsync(sConnStr, FromDt, ToDt, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetSUPPAYAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetSUPPAYOperationCompleted Is Nothing) Then
                Me.fvGetSUPPAYOperationCompleted = AddressOf Me.OnfvGetSUPPAYOperationCompleted
            End If
            ' Brcod is sent by value here, and the echoed value is available only to the
            ' fvGetSUPPAYCompleted handler.
            Me.InvokeAsync("fvGetSUPPAY", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.fvGetSUPPAYOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSUPPAYOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSUPPAYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSUPPAYCompleted(Me, New fvGetSUPPAYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven arguments; Cf, Ct and sort follow Brcod and are all sent as strings. Any values
        ''' for them must already be in text form, since the proxy applies no formatting or
        ''' validation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLEDGER(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetLEDGER", New Object() {sConnStr, FromDt, ToDt, Brcod, Cf, Ct, sort})
            ' Brcod again comes back in results(1), even though this call has three more inputs
            ' after it.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetLEDGERAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String)
            Me.fvGetLEDGERAsync(sConnStr, FromDt, ToDt, Brcod, Cf, Ct, sort, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLEDGERAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal userState As Object)
            If (Me.fvGetLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetLEDGEROperationCompleted = AddressOf Me.OnfvGetLEDGEROperationCompleted
            End If
            ' The seven values are packed in signature order, with Cf, Ct and sort after Brcod,
            ' matching the synchronous request.
            Me.InvokeAsync("fvGetLEDGER", New Object() {sConnStr, FromDt, ToDt, Brcod, Cf, Ct, sort}, Me.fvGetLEDGEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLEDGEROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLEDGERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the DataSet and the returned Brcod through the results copied
                ' from invokeArgs.
                RaiseEvent fvGetLEDGERCompleted(Me, New fvGetLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here sBrcod is ByVal, so the reply carries only the DataSet and nothing is written back
        ''' to the caller. Dt is a string passed through without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAcbal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAcbal(ByVal sConnStr As String, ByVal Dt As String, ByVal sBrcod As String, ByVal Accod As String, ByVal Opt As String, ByVal usr As String, ByVal pwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetAcbal", New Object() {sConnStr, Dt, sBrcod, Accod, Opt, usr, pwd})
            ' Only results(0) is read, because this operation has no ByRef parameter to return.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetAcbalAsync(ByVal sConnStr As String, ByVal Dt As String, ByVal sBrcod As String, ByVal Accod As String, ByVal Opt As String, ByVal usr As String, ByVal pwd As String)
            Me.fvGetAcbalAsync(sConnStr, Dt, sBrcod, Accod, Opt, usr, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full overload keeps the seven arguments in the synchronous order, so the
        ''' asynchronous request is identical to the blocking one.
        ''' </summary>
        Public Overloads Sub fvGetAcbalAsync(ByVal sConnStr As String, ByVal Dt As String, ByVal sBrcod As String, ByVal Accod As String, ByVal Opt As String, ByVal usr As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.fvGetAcbalOperationCompleted Is Nothing) Then
                Me.fvGetAcbalOperationCompleted = AddressOf Me.OnfvGetAcbalOperationCompleted
            End If
            Me.InvokeAsync("fvGetAcbal", New Object() {sConnStr, Dt, sBrcod, Accod, Opt, usr, pwd}, Me.fvGetAcbalOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetAcbalOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetAcbalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The last handler in the file raises fvGetAcbalCompleted on the captured context
                ' when a subscriber exists. With no subscriber, the completed reply is discarded.
                RaiseEvent fvGetAcbalCompleted(Me, New fvGetAcbalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
