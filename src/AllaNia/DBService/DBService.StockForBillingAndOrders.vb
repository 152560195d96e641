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
        ''' Each of these callbacks is built on the first async call of its operation and then
        ''' reused for every later call on this instance. InvokeAsync posts it through the
        ''' synchronization context current when the call was started, so a call begun on a Windows
        ''' Forms UI thread raises its Completed event on that UI thread.
        ''' </summary>
        Private fvGetTFRBillHeadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by the four-argument fvGetCurrencyAsync and left Nothing when only the blocking
        ''' fvGetCurrency is used. A Nothing value here therefore means no async currency call has
        ''' yet started on this instance.
        ''' </summary>
        Private fvGetCurrencyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnfvGetOrdTempOperationCompleted by the first fvGetOrdTempAsync call that
        ''' carries a userState. The three-argument overload forwards to that one, so either
        ''' overload can create it.
        ''' </summary>
        Private fvGetOrdTempOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Once set, it holds a delegate bound to Me. Completions of fvGetSretHead calls therefore
        ''' always raise their event on the same DBService instance that started them.
        ''' </summary>
        Private fvGetSretHeadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fvGetCUSORDERHead and fvGetCUSORDERHeadforbilling take identical arguments but keep
        ''' separate callback fields. Their completions raise different events and never reach each
        ''' other's handlers.
        ''' </summary>
        Private fvGetCUSORDERHeadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Leads only to fvGetCUSORDERHeadforbillingCompleted, through
        ''' OnfvGetCUSORDERHeadforbillingOperationCompleted. A handler attached to
        ''' fvGetCUSORDERHeadCompleted does not see these results.
        ''' </summary>
        Private fvGetCUSORDERHeadforbillingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves the stock call that takes no brcod. The branch variant on the next field has its
        ''' own callback, so the two completions are raised on separate events.
        ''' </summary>
        Private fvGetStockforbillingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created by fvGetStockforbillingbranchAsync on its first run and kept for the life of the
        ''' instance, the same as every other field in this group.
        ''' </summary>
        Private fvGetStockforbillingbranchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The production and outward calls share one argument list but not a callback. This one
        ''' raises only fvGetStockforProductionCompleted.
        ''' </summary>
        Private fvGetStockforProductionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnfvGetStockforOutwardOperationCompleted on the first fvGetStockforOutwardAsync
        ''' call. Until then it stays Nothing, even if the blocking fvGetStockforOutward has already
        ''' been used.
        ''' </summary>
        Private fvGetStockforOutwardOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily bound like the fv fields. The String that GET_CUSMASAUTOCOMPLETE returns reaches
        ''' handlers through this callback, not a DataSet.
        ''' </summary>
        Private GET_CUSMASAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by GET_BANKAUTOCOMPLETEAsync on first use. It points at
        ''' OnGET_BANKAUTOCOMPLETEOperationCompleted, which raises GET_BANKAUTOCOMPLETECompleted.
        ''' </summary>
        Private GET_BANKAUTOCOMPLETEOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Overloads Sub fvGetTFRBillHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Only the first call creates the delegate. One event then serves every call of this
            ' operation, so a handler sees the completion of each outstanding call and must use
            ' UserState to tell them apart.
            If (Me.fvGetTFRBillHeadOperationCompleted Is Nothing) Then
                ' AddressOf builds a delegate bound to this instance. Storing it lets later calls
                ' reuse one delegate object instead of creating a new one per call.
                Me.fvGetTFRBillHeadOperationCompleted = AddressOf Me.OnfvGetTFRBillHeadOperationCompleted
            End If
            ' The array is matched to the operation's parameters by position. Reordering it sends
            ' each value under another parameter's element.
            Me.InvokeAsync("fvGetTFRBillHead", New Object() {sCons, sBillno, sType, sBrcod, wusr, wpwd}, Me.fvGetTFRBillHeadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A failed or cancelled call does not throw from the Async method. It arrives here with
        ''' Error or Cancelled set.
        ''' </summary>
        Private Sub OnfvGetTFRBillHeadOperationCompleted(ByVal arg As Object)
            ' fvGetTFRBillHeadCompletedEvent is the backing field VB creates for the event. When
            ' no handler is attached, the result of the call is dropped without building event
            ' args.
            If (Not (Me.fvGetTFRBillHeadCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast holds
                ' for every call started above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. UserState is
                ' whatever the caller passed, and Nothing for the shorter overloads.
                RaiseEvent fvGetTFRBillHeadCompleted(Me, New fvGetTFRBillHeadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCurrency", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCurrency(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke finds the method to serialize by this name, so the string has to equal the
            ' name of this VB method; renaming one without the other breaks the call. The call
            ' blocks the calling thread until the reply arrives, and on the UI thread the form
            ' does not repaint meanwhile. A SOAP fault from the server is thrown here as
            ' SoapException.
            Dim results() As Object = Me.Invoke("fvGetCurrency", New Object() {sCons, wusr, wpwd})
            ' The method's return value is always element 0 of the results array.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCurrencyAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Passing Nothing as userState means the completion event cannot tell this call apart
            ' from other calls of the same operation made without a userState.
            Me.fvGetCurrencyAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCurrencyAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' This is Nothing only before the first async currency call. After that the branch is
            ' skipped for as long as the instance lives.
            If (Me.fvGetCurrencyOperationCompleted Is Nothing) Then
                ' The delegate must exist before InvokeAsync runs, because InvokeAsync is handed
                ' this field's value, not the handler's name.
                Me.fvGetCurrencyOperationCompleted = AddressOf Me.OnfvGetCurrencyOperationCompleted
            End If
            ' InvokeAsync looks up fvGetCurrency by name and reads the SoapDocumentMethod
            ' attribute of the blocking method above for the action and namespaces. The blocking
            ' method must stay even when only the Async form is used. A userState still in use by
            ' an outstanding call is refused with an exception, so each concurrent call needs its
            ' own object.
            Me.InvokeAsync("fvGetCurrency", New Object() {sCons, wusr, wpwd}, Me.fvGetCurrencyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each fvGetCurrencyAsync call, whether the call succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnfvGetCurrencyOperationCompleted(ByVal arg As Object)
            ' The test runs at completion time, not at start. A handler attached after the call
            ' began but before it finished still receives the result.
            If (Not (Me.fvGetCurrencyCompletedEvent) Is Nothing) Then
                ' arg is typed Object only because SendOrPostCallback takes an Object. The cast
                ' recovers the completion data that InvokeAsync packed for this call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' An exception thrown by a handler surfaces on the thread running this callback,
                ' which is the UI thread under Windows Forms. It does not come back through
                ' fvGetCurrencyAsync.
                RaiseEvent fvGetCurrencyCompleted(Me, New fvGetCurrencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOrdTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOrdTemp(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Wrapped style places the three arguments inside one element named after the
            ' operation. Literal use writes them without SOAP encoding type markers.
            Dim results() As Object = Me.Invoke("fvGetOrdTemp", New Object() {sCons, wusr, wpwd})
            ' When results(0) is Nothing, CType yields Nothing, so the caller receives Nothing
            ' rather than an empty DataSet. Test it before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOrdTempAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards to the overload below with Nothing as the fourth argument. All async work
            ' for this operation happens in that overload.
            Me.fvGetOrdTempAsync(sCons, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOrdTempAsync(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The same lazy setup as the other operations. Only the first fvGetOrdTempAsync call
            ' on an instance takes this branch.
            If (Me.fvGetOrdTempOperationCompleted Is Nothing) Then
                Me.fvGetOrdTempOperationCompleted = AddressOf Me.OnfvGetOrdTempOperationCompleted
            End If
            ' Returns as soon as the request is queued. The DataSet arrives later through
            ' fvGetOrdTempCompleted, never as a return value here.
            Me.InvokeAsync("fvGetOrdTemp", New Object() {sCons, wusr, wpwd}, Me.fvGetOrdTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked through the synchronization context that was current when fvGetOrdTempAsync
        ''' started, or on a pool thread when there was none.
        ''' </summary>
        Private Sub OnfvGetOrdTempOperationCompleted(ByVal arg As Object)
            ' With no fvGetOrdTempCompleted handler attached, a failed call is also dropped here
            ' silently, because Error is never inspected.
            If (Not (Me.fvGetOrdTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args are built from the four InvokeCompletedEventArgs values, in the
                ' order Results, Error, Cancelled, UserState.
                RaiseEvent fvGetOrdTempCompleted(Me, New fvGetOrdTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSretHead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSretHead(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' With wrapped literal style, each parameter name becomes an XML element name, and XML
            ' is case-sensitive. Wusr and Wpwd here must keep this casing even though VB ignores
            ' case.
            Dim results() As Object = Me.Invoke("fvGetSretHead", New Object() {sCons, sBillno, sType, sBrcod, Wusr, Wpwd})
            ' The reply's DataSet, or Nothing when the response carried no result element.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSretHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Passes Wusr and Wpwd on in the same positions and with the same casing as the
            ' blocking fvGetSretHead.
            Me.fvGetSretHeadAsync(sCons, sBillno, sType, sBrcod, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSretHeadAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Checked on every call, but true only the first time on a given instance.
            If (Me.fvGetSretHeadOperationCompleted Is Nothing) Then
                Me.fvGetSretHeadOperationCompleted = AddressOf Me.OnfvGetSretHeadOperationCompleted
            End If
            ' The argument array must list its values in the order of the blocking fvGetSretHead,
            ' since the request is built from that method's parameter list.
            Me.InvokeAsync("fvGetSretHead", New Object() {sCons, sBillno, sType, sBrcod, Wusr, Wpwd}, Me.fvGetSretHeadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetSretHeadCompleted for each finished fvGetSretHeadAsync call, provided a
        ''' handler is attached at that moment.
        ''' </summary>
        Private Sub OnfvGetSretHeadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetSretHeadCompletedEvent) Is Nothing) Then
                ' Error here holds any SoapException or transport failure that the blocking
                ' fvGetSretHead would have thrown.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSretHeadCompleted(Me, New fvGetSretHeadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCUSORDERHead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCUSORDERHead(ByVal sCons As String, ByVal Orderno As Double, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Orderno is sent as a Double, so whole order numbers stay exact only up to
            ' 9,007,199,254,740,992 (2^53). For example, 2^53 + 1 is sent as 2^53.
            Dim results() As Object = Me.Invoke("fvGetCUSORDERHead", New Object() {sCons, Orderno, sBrcod, Wusr, Wpwd})
            ' Returns Nothing when the server sends no result. No empty DataSet is created in that
            ' case.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSORDERHeadAsync(ByVal sCons As String, ByVal Orderno As Double, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Orderno passes on as the same Double, so the precision limit noted for
            ' fvGetCUSORDERHead applies unchanged here.
            Me.fvGetCUSORDERHeadAsync(sCons, Orderno, sBrcod, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSORDERHeadAsync(ByVal sCons As String, ByVal Orderno As Double, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' This field is separate from the one used by fvGetCUSORDERHeadforbillingAsync, even
            ' though the argument lists match.
            If (Me.fvGetCUSORDERHeadOperationCompleted Is Nothing) Then
                Me.fvGetCUSORDERHeadOperationCompleted = AddressOf Me.OnfvGetCUSORDERHeadOperationCompleted
            End If
            ' No check is made on Orderno before sending. Zero, negative and fractional values all
            ' go to the service as given.
            Me.InvokeAsync("fvGetCUSORDERHead", New Object() {sCons, Orderno, sBrcod, Wusr, Wpwd}, Me.fvGetCUSORDERHeadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCUSORDERHeadOperationCompleted(ByVal arg As Object)
            ' Tests fvGetCUSORDERHeadCompletedEvent, the backing field of the event. The handler
            ' count at completion time decides whether anything is raised.
            If (Not (Me.fvGetCUSORDERHeadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this completion to the fvGetCUSORDERHeadAsync
                ' call that asked for it, when several order lookups overlap.
                RaiseEvent fvGetCUSORDERHeadCompleted(Me, New fvGetCUSORDERHeadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCUSORDERHeadforbilling", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCUSORDERHeadforbilling(ByVal sCons As String, ByVal Orderno As Double, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The arguments are the same as for fvGetCUSORDERHead. Only the operation name string
            ' differs, and that name alone selects which server operation runs.
            Dim results() As Object = Me.Invoke("fvGetCUSORDERHeadforbilling", New Object() {sCons, Orderno, sBrcod, Wusr, Wpwd})
            ' The same Nothing-on-empty rule holds as for the other DataSet operations.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSORDERHeadforbillingAsync(ByVal sCons As String, ByVal Orderno As Double, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Uses the same overload pattern as fvGetCUSORDERHeadAsync, so the same calling code
            ' works for either operation after the method name is swapped.
            Me.fvGetCUSORDERHeadforbillingAsync(sCons, Orderno, sBrcod, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCUSORDERHeadforbillingAsync(ByVal sCons As String, ByVal Orderno As Double, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetCUSORDERHeadforbillingOperationCompleted Is Nothing) Then
                ' Points at the handler for the billing variant. Binding it to
                ' OnfvGetCUSORDERHeadOperationCompleted instead would raise the wrong event.
                Me.fvGetCUSORDERHeadforbillingOperationCompleted = AddressOf Me.OnfvGetCUSORDERHeadforbillingOperationCompleted
            End If
            ' The operation name string here must match the blocking method's name exactly. A name
            ' that no method carries makes InvokeAsync throw before any request is sent.
            Me.InvokeAsync("fvGetCUSORDERHeadforbilling", New Object() {sCons, Orderno, sBrcod, Wusr, Wpwd}, Me.fvGetCUSORDERHeadforbillingOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCUSORDERHeadforbillingOperationCompleted(ByVal arg As Object)
            ' Only handlers on fvGetCUSORDERHeadforbillingCompleted count here. Handlers on the
            ' non-billing event have no effect on this check.
            If (Not (Me.fvGetCUSORDERHeadforbillingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetCUSORDERHeadforbillingCompleted(Me, New fvGetCUSORDERHeadforbillingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockforbilling", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockforbilling(ByVal sCons As String, ByVal code As String, ByVal Opt As Integer, ByVal id As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Opt travels as an Integer and id as a Double. No range check is made here, so any
            ' value the caller gives is sent to the service as is.
            Dim results() As Object = Me.Invoke("fvGetStockforbilling", New Object() {sCons, code, Opt, id, wusr, wpwd})
            ' A non-integer id keeps its fraction on the wire. NaN and infinity are written in
            ' their XML forms NaN and INF, not rejected.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforbillingAsync(ByVal sCons As String, ByVal code As String, ByVal Opt As Integer, ByVal id As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Opt stays an Integer, so values outside -2,147,483,648 to 2,147,483,647 fail in the
            ' caller's conversion before this overload runs.
            Me.fvGetStockforbillingAsync(sCons, code, Opt, id, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforbillingAsync(ByVal sCons As String, ByVal code As String, ByVal Opt As Integer, ByVal id As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockforbillingOperationCompleted Is Nothing) Then
                ' Bound to the handler of the non-branch operation.
                ' fvGetStockforbillingbranchAsync has its own field and handler.
                Me.fvGetStockforbillingOperationCompleted = AddressOf Me.OnfvGetStockforbillingOperationCompleted
            End If
            ' The array order is sCons, code, Opt, id, wusr, wpwd. Only the position of each value
            ' decides which parameter element it fills.
            Me.InvokeAsync("fvGetStockforbilling", New Object() {sCons, code, Opt, id, wusr, wpwd}, Me.fvGetStockforbillingOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetStockforbillingOperationCompleted(ByVal arg As Object)
            ' A call that completes with no handler attached leaves no trace. Its DataSet is
            ' discarded along with any error.
            If (Not (Me.fvGetStockforbillingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockforbillingCompleted(Me, New fvGetStockforbillingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockforbillingbranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockforbillingbranch(ByVal sCons As String, ByVal code As String, ByVal Opt As Integer, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' brcod sits between id and the credentials here, a parameter that
            ' fvGetStockforbilling does not take. Code switching between the two calls must insert
            ' it in that position.
            Dim results() As Object = Me.Invoke("fvGetStockforbillingbranch", New Object() {sCons, code, Opt, id, brcod, wusr, wpwd})
            ' Returns the DataSet for the given brcod, or Nothing when the response held no
            ' result.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforbillingbranchAsync(ByVal sCons As String, ByVal code As String, ByVal Opt As Integer, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards all seven values in order and adds Nothing as userState.
            Me.fvGetStockforbillingbranchAsync(sCons, code, Opt, id, brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforbillingbranchAsync(ByVal sCons As String, ByVal code As String, ByVal Opt As Integer, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockforbillingbranchOperationCompleted Is Nothing) Then
                Me.fvGetStockforbillingbranchOperationCompleted = AddressOf Me.OnfvGetStockforbillingbranchOperationCompleted
            End If
            ' brcod is at index 4 of this array, matching its place in the signature. Moving it
            ' shifts every later value into the wrong element.
            Me.InvokeAsync("fvGetStockforbillingbranch", New Object() {sCons, code, Opt, id, brcod, wusr, wpwd}, Me.fvGetStockforbillingbranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetStockforbillingbranchOperationCompleted(ByVal arg As Object)
            ' The check and the raise below read the event field separately. A handler removed on
            ' another thread between the two steps can still be called once.
            If (Not (Me.fvGetStockforbillingbranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockforbillingbranchCompleted(Me, New fvGetStockforbillingbranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockforProduction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockforProduction(ByVal sCons As String, ByVal code As String, ByVal Sucod As String, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The production and outward calls take Sucod as a String where the billing calls take
            ' Opt as an Integer. The positions match, but the types do not.
            Dim results() As Object = Me.Invoke("fvGetStockforProduction", New Object() {sCons, code, Sucod, id, brcod, wusr, wpwd})
            ' Nothing comes back when the server sends no result element.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforProductionAsync(ByVal sCons As String, ByVal code As String, ByVal Sucod As String, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Sucod stays a String through the forwarding, so a Nothing Sucod is passed on as
            ' Nothing.
            Me.fvGetStockforProductionAsync(sCons, code, Sucod, id, brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforProductionAsync(ByVal sCons As String, ByVal code As String, ByVal Sucod As String, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockforProductionOperationCompleted Is Nothing) Then
                Me.fvGetStockforProductionOperationCompleted = AddressOf Me.OnfvGetStockforProductionOperationCompleted
            End If
            ' Uses the production operation name. The outward call below sends the identical array
            ' under a different name.
            Me.InvokeAsync("fvGetStockforProduction", New Object() {sCons, code, Sucod, id, brcod, wusr, wpwd}, Me.fvGetStockforProductionOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetStockforProductionOperationCompleted(ByVal arg As Object)
            ' Raised only when fvGetStockforProductionCompleted has a handler at completion time.
            If (Not (Me.fvGetStockforProductionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockforProductionCompleted(Me, New fvGetStockforProductionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStockforOutward", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStockforOutward(ByVal sCons As String, ByVal code As String, ByVal Sucod As String, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Identical to fvGetStockforProduction except for the operation name. That name alone
            ' decides which server operation runs.
            Dim results() As Object = Me.Invoke("fvGetStockforOutward", New Object() {sCons, code, Sucod, id, brcod, wusr, wpwd})
            ' A missing result gives Nothing, not an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforOutwardAsync(ByVal sCons As String, ByVal code As String, ByVal Sucod As String, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards to the userState overload with Nothing, like every short overload in this
            ' class.
            Me.fvGetStockforOutwardAsync(sCons, code, Sucod, id, brcod, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetStockforOutwardAsync(ByVal sCons As String, ByVal code As String, ByVal Sucod As String, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetStockforOutwardOperationCompleted Is Nothing) Then
                Me.fvGetStockforOutwardOperationCompleted = AddressOf Me.OnfvGetStockforOutwardOperationCompleted
            End If
            ' Queues the request and returns at once. The result arrives through
            ' fvGetStockforOutwardCompleted.
            Me.InvokeAsync("fvGetStockforOutward", New Object() {sCons, code, Sucod, id, brcod, wusr, wpwd}, Me.fvGetStockforOutwardOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetStockforOutwardOperationCompleted(ByVal arg As Object)
            ' The handler check happens after the reply is in. Late-attached handlers still get
            ' this completion.
            If (Not (Me.fvGetStockforOutwardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetStockforOutwardCompleted(Me, New fvGetStockforOutwardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_CUSMASAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_CUSMASAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            ' The autocomplete operations put PrefixText first and Cs last, where the fv
            ' operations put sCons first. They return a single String rather than a DataSet.
            Dim results() As Object = Me.Invoke("GET_CUSMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            ' With an empty or missing result, CType gives Nothing. Callers that split or parse
            ' the text must handle that.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_CUSMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' With Nothing as userState, overlapping prefix lookups cannot be told apart in
            ' GET_CUSMASAUTOCOMPLETECompleted. An older reply can arrive after a newer one.
            Me.GET_CUSMASAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_CUSMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.GET_CUSMASAUTOCOMPLETEOperationCompleted Is Nothing) Then
                Me.GET_CUSMASAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_CUSMASAUTOCOMPLETEOperationCompleted
            End If
            ' The argument order here is PrefixText, Wusr, Wpwd, Cs, the reverse position of Cs
            ' compared with sCons in the fv calls.
            Me.InvokeAsync("GET_CUSMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_CUSMASAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_CUSMASAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            ' No handler means the returned String is dropped without building event args.
            If (Not (Me.GET_CUSMASAUTOCOMPLETECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_CUSMASAUTOCOMPLETECompleted(Me, New GET_CUSMASAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_BANKAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_BANKAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            Dim results() As Object = Me.Invoke("GET_BANKAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            ' Returns the single String from element 0, or Nothing if the reply had none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_BANKAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' Forwards to the userState overload. Give that overload a unique state per keystroke
            ' to match replies to prefixes.
            Me.GET_BANKAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_BANKAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.GET_BANKAUTOCOMPLETEOperationCompleted Is Nothing) Then
                Me.GET_BANKAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_BANKAUTOCOMPLETEOperationCompleted
            End If
            ' The operation name selects the bank lookup. The argument array has the same layout
            ' as the customer lookup above.
            Me.InvokeAsync("GET_BANKAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_BANKAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_BANKAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            ' Checked when the reply arrives, on the context that was captured when
            ' GET_BANKAUTOCOMPLETEAsync was called.
            If (Not (Me.GET_BANKAUTOCOMPLETECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back unchanged, so a handler can compare it with the latest
                ' prefix state and ignore stale replies.
                RaiseEvent GET_BANKAUTOCOMPLETECompleted(Me, New GET_BANKAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_ACMASAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_ACMASAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            ' This call blocks. Calling it on each keystroke from the UI thread stalls typing for
            ' a full round trip, which the Async overloads avoid.
            Dim results() As Object = Me.Invoke("GET_ACMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            ' Element 0 holds the returned String. A reply with no result element yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_ACMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' This forwards with Nothing as userState, so a completion carries no state tying it
            ' to the prefix that was sent.
            Me.GET_ACMASAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
    End Class
    
End Namespace
