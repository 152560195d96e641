' Client-side calls for a set of remote report and lookup operations. Each operation is exposed
' two ways: as a blocking call that returns a DataSet, and as an event-based asynchronous pair. A
' blocking method packs its arguments, in declared order, into an object array, hands it to the
' inherited Invoke, and casts the first returned element to a DataSet. An asynchronous call
' creates its per-operation SendOrPostCallback field on first use and passes it, with the same
' argument array and a caller state object, to InvokeAsync. That callback later unpacks the
' InvokeCompletedEventArgs into a typed completion event. Every call carries a connection string
' and user-name and password values as ordinary request parameters, so callers supply them on each
' request.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for fvRptbill. It stays Nothing until the first
        ''' fvRptbillAsync call on this instance, then is reused by every later call, so no delegate
        ''' is built per request.
        ''' </summary>
        Private fvRptbillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptJOBbill, created on first asynchronous use in the same way
        ''' as fvRptbillOperationCompleted.
        ''' </summary>
        Private fvRptJOBbillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptJOBISSUE; Nothing until fvRptJOBISSUEAsync first runs.
        ''' </summary>
        Private fvRptJOBISSUEOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for GETSUBGROUPPRODUCTS, filled in by its Async method on first use.
        ''' </summary>
        Private GETSUBGROUPPRODUCTSOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for GETSUBGROUPALL, filled in by its Async method on first use.
        ''' </summary>
        Private GETSUBGROUPALLOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptbillADDLESS, created lazily by fvRptbillADDLESSAsync.
        ''' </summary>
        Private fvRptbillADDLESSOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptDCbill, created lazily by fvRptDCbillAsync.
        ''' </summary>
        Private fvRptDCbillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptDCRETURN, created lazily by fvRptDCRETURNAsync.
        ''' </summary>
        Private fvRptDCRETURNOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptVANbill, created lazily by fvRptVANbillAsync.
        ''' </summary>
        Private fvRptVANbillOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptQUOTE, created lazily by fvRptQUOTEAsync.
        ''' </summary>
        Private fvRptQUOTEOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptRFP, created lazily by fvRptRFPAsync.
        ''' </summary>
        Private fvRptRFPOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for fvRptTFRbill, created lazily by fvRptTFRbillAsync.
        ''' </summary>
        Private fvRptTFRbillOperationCompleted As System.Threading.SendOrPostCallback

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptbill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke matches array elements to this method's parameters by position, and with
            ' wrapped literal style each parameter name becomes an XML element name in the
            ' request. Keep the order equal to the signature, and note that renaming a parameter
            ' changes what is sent. For example, fvRptbill(c, "B1", "01", 2, u, p) sends Billno
            ' "B1", Brcod "01" and Typ 2. The call blocks until the reply arrives, and a SOAP
            ' fault surfaces here as an exception.
            Dim results() As Object = Me.Invoke("fvRptbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd})
            ' Element 0 of the result array holds the return value. CType throws
            ' InvalidCastException if the value is not a DataSet, while Nothing passes through as
            ' Nothing, so callers should allow for a null DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload that forwards with userState set to Nothing. A handler
            ' therefore cannot tell this call's completion apart from other pending fvRptbill
            ' calls by its UserState.
            Me.fvRptbillAsync(sConnStr, Billno, Brcod, Typ, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState is returned unchanged in the completion event's UserState. When it is not
        ''' Nothing it must differ from the state of every other call still pending on this
        ''' instance, because the base class keys outstanding operations by that object.
        ''' </summary>
        Public Overloads Sub fvRptbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The check and assignment are not locked; two threads arriving together would each
            ' store an equivalent delegate to the same method.
            If (Me.fvRptbillOperationCompleted Is Nothing) Then
                Me.fvRptbillOperationCompleted = AddressOf Me.OnfvRptbillOperationCompleted
            End If
            ' Returns at once without waiting for the reply. The base class later posts the
            ' callback on the synchronization context captured here, which in a forms application
            ' is the thread that started the call.
            Me.InvokeAsync("fvRptbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd}, Me.fvRptbillOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the boxed completion data from InvokeAsync and re-raises it as the typed
        ''' fvRptbillCompleted event.
        ''' </summary>
        Private Sub OnfvRptbillOperationCompleted(ByVal arg As Object)
            ' fvRptbillCompletedEvent is the backing delegate that Visual Basic generates for the
            ' fvRptbillCompleted event. It is Nothing while no handler is attached, in which case
            ' the result is discarded without building event arguments.
            If (Not (Me.fvRptbillCompletedEvent) Is Nothing) Then
                ' The callback argument arrives as Object and is cast back to the
                ' InvokeCompletedEventArgs type that InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still reaches this point, with Error set or Cancelled
                ' true, so handlers must test those before using the result.
                RaiseEvent fvRptbillCompleted(Me, New fvRptbillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptJOBbill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptJOBbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Same six-value shape as fvRptbill, Typ included. The positional order must match the
            ' signature.
            Dim results() As Object = Me.Invoke("fvRptJOBbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd})
            ' The first result element is cast to DataSet; any other type throws here.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptJOBbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as the state object.
            Me.fvRptJOBbillAsync(sConnStr, Billno, Brcod, Typ, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' A non-Nothing userState must be unique among pending calls on this instance and is
        ''' echoed back in the completion event.
        ''' </summary>
        Public Overloads Sub fvRptJOBbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Builds the completion delegate only on the first asynchronous call.
            If (Me.fvRptJOBbillOperationCompleted Is Nothing) Then
                Me.fvRptJOBbillOperationCompleted = AddressOf Me.OnfvRptJOBbillOperationCompleted
            End If
            ' Starts the request without blocking; completion goes through
            ' OnfvRptJOBbillOperationCompleted.
            Me.InvokeAsync("fvRptJOBbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd}, Me.fvRptJOBbillOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptJOBbillOperationCompleted(ByVal arg As Object)
            ' The backing delegate of fvRptJOBbillCompleted is Nothing when no handler is
            ' attached, so the outcome is dropped.
            If (Not (Me.fvRptJOBbillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the result, so handlers must check them before
                ' reading any data.
                RaiseEvent fvRptJOBbillCompleted(Me, New fvRptJOBbillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptJOBISSUE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptJOBISSUE(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Five values with no Typ. The array must match the parameter list position for
            ' position, or values go out under the wrong element names.
            Dim results() As Object = Me.Invoke("fvRptJOBISSUE", New Object() {sConnStr, Billno, Brcod, wusr, wpwd})
            ' Casts element 0 to DataSet; Nothing stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptJOBISSUEAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fvRptJOBISSUEAsync(sConnStr, Billno, Brcod, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState is echoed to the handler; a non-Nothing value must not be shared by two
        ''' pending calls on this instance.
        ''' </summary>
        Public Overloads Sub fvRptJOBISSUEAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazy one-time creation of the completion delegate for this operation.
            If (Me.fvRptJOBISSUEOperationCompleted Is Nothing) Then
                Me.fvRptJOBISSUEOperationCompleted = AddressOf Me.OnfvRptJOBISSUEOperationCompleted
            End If
            ' Non-blocking start; the reply is delivered through OnfvRptJOBISSUEOperationCompleted
            ' on the captured context.
            Me.InvokeAsync("fvRptJOBISSUE", New Object() {sConnStr, Billno, Brcod, wusr, wpwd}, Me.fvRptJOBISSUEOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptJOBISSUEOperationCompleted(ByVal arg As Object)
            ' Skips raising when fvRptJOBISSUECompleted has no subscribers.
            If (Not (Me.fvRptJOBISSUECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors do not throw here; they are carried in the event args for the handler to
                ' inspect.
                RaiseEvent fvRptJOBISSUECompleted(Me, New fvRptJOBISSUECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GETSUBGROUPPRODUCTS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GETSUBGROUPPRODUCTS(ByVal sConnStr As String, ByVal Id As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Four values, with Id sent as a Double. Whole-number ids stay exact up to 2^53, so an
            ' id such as 12 is sent as the value 12.
            Dim results() As Object = Me.Invoke("GETSUBGROUPPRODUCTS", New Object() {sConnStr, Id, wusr, wpwd})
            ' Element 0 must be a DataSet or the cast throws.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub GETSUBGROUPPRODUCTSAsync(ByVal sConnStr As String, ByVal Id As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as the state object.
            Me.GETSUBGROUPPRODUCTSAsync(sConnStr, Id, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back in the completion event; a non-Nothing value must be unique among
        ''' pending calls.
        ''' </summary>
        Public Overloads Sub GETSUBGROUPPRODUCTSAsync(ByVal sConnStr As String, ByVal Id As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the completion delegate on first use only.
            If (Me.GETSUBGROUPPRODUCTSOperationCompleted Is Nothing) Then
                Me.GETSUBGROUPPRODUCTSOperationCompleted = AddressOf Me.OnGETSUBGROUPPRODUCTSOperationCompleted
            End If
            ' Sends the same four-element array as the blocking form, without waiting for the
            ' reply.
            Me.InvokeAsync("GETSUBGROUPPRODUCTS", New Object() {sConnStr, Id, wusr, wpwd}, Me.GETSUBGROUPPRODUCTSOperationCompleted, userState)
        End Sub

        Private Sub OnGETSUBGROUPPRODUCTSOperationCompleted(ByVal arg As Object)
            ' Nothing here means no handler is attached, and the result is discarded.
            If (Not (Me.GETSUBGROUPPRODUCTSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are all passed through, so a handler
                ' sees failures as well as data.
                RaiseEvent GETSUBGROUPPRODUCTSCompleted(Me, New GETSUBGROUPPRODUCTSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GETSUBGROUPALL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GETSUBGROUPALL(ByVal sConnStr As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Takes no selection argument: only the connection string and credentials, in that
            ' order.
            Dim results() As Object = Me.Invoke("GETSUBGROUPALL", New Object() {sConnStr, wusr, wpwd})
            ' The DataSet from element 0 is returned as is; a Nothing reply gives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub GETSUBGROUPALLAsync(ByVal sConnStr As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState.
            Me.GETSUBGROUPALLAsync(sConnStr, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' A non-Nothing userState must not be shared by two calls still in flight on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub GETSUBGROUPALLAsync(ByVal sConnStr As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' One-time creation of the completion delegate.
            If (Me.GETSUBGROUPALLOperationCompleted Is Nothing) Then
                Me.GETSUBGROUPALLOperationCompleted = AddressOf Me.OnGETSUBGROUPALLOperationCompleted
            End If
            ' Starts the call and returns immediately.
            Me.InvokeAsync("GETSUBGROUPALL", New Object() {sConnStr, wusr, wpwd}, Me.GETSUBGROUPALLOperationCompleted, userState)
        End Sub

        Private Sub OnGETSUBGROUPALLOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything when GETSUBGROUPALLCompleted has no handler.
            If (Not (Me.GETSUBGROUPALLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures arrive here through the Error property rather than as exceptions.
                RaiseEvent GETSUBGROUPALLCompleted(Me, New GETSUBGROUPALLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptbillADDLESS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptbillADDLESS(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Same six-value shape as fvRptbill, with Typ in fourth position. The order must
            ' follow the signature.
            Dim results() As Object = Me.Invoke("fvRptbillADDLESS", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd})
            ' Element 0 is cast to DataSet; a different type throws InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptbillADDLESSAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as the state object.
            Me.fvRptbillADDLESSAsync(sConnStr, Billno, Brcod, Typ, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState is echoed back; a non-Nothing value must be unique among pending calls on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub fvRptbillADDLESSAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily binds the completion delegate once.
            If (Me.fvRptbillADDLESSOperationCompleted Is Nothing) Then
                Me.fvRptbillADDLESSOperationCompleted = AddressOf Me.OnfvRptbillADDLESSOperationCompleted
            End If
            ' Non-blocking start; the result flows back through
            ' OnfvRptbillADDLESSOperationCompleted.
            Me.InvokeAsync("fvRptbillADDLESS", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd}, Me.fvRptbillADDLESSOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptbillADDLESSOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is ignored.
            If (Not (Me.fvRptbillADDLESSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should test Error and Cancelled before trusting the result.
                RaiseEvent fvRptbillADDLESSCompleted(Me, New fvRptbillADDLESSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptDCbill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptDCbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Six values including Typ, matched to the parameters by position.
            Dim results() As Object = Me.Invoke("fvRptDCbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd})
            ' Returns element 0 as a DataSet; the cast throws if the reply holds another type.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptDCbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fvRptDCbillAsync(sConnStr, Billno, Brcod, Typ, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' A non-Nothing userState must not repeat across calls still pending on this instance.
        ''' </summary>
        Public Overloads Sub fvRptDCbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first asynchronous call.
            If (Me.fvRptDCbillOperationCompleted Is Nothing) Then
                Me.fvRptDCbillOperationCompleted = AddressOf Me.OnfvRptDCbillOperationCompleted
            End If
            ' Returns at once; completion is posted back on the captured synchronization context.
            Me.InvokeAsync("fvRptDCbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd}, Me.fvRptDCbillOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptDCbillOperationCompleted(ByVal arg As Object)
            ' No handler means nothing is raised and the result is lost.
            If (Not (Me.fvRptDCbillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry both the outcome and any Error, so handlers check before
                ' use.
                RaiseEvent fvRptDCbillCompleted(Me, New fvRptDCbillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptDCRETURN", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptDCRETURN(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Five values, without Typ; positional order must match the signature.
            Dim results() As Object = Me.Invoke("fvRptDCRETURN", New Object() {sConnStr, Billno, Brcod, wusr, wpwd})
            ' Element 0 cast to DataSet; Nothing passes through.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptDCRETURNAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as the state object.
            Me.fvRptDCRETURNAsync(sConnStr, Billno, Brcod, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState is echoed to the handler and must be unique among pending calls when not
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub fvRptDCRETURNAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' One-time lazy creation of the completion delegate.
            If (Me.fvRptDCRETURNOperationCompleted Is Nothing) Then
                Me.fvRptDCRETURNOperationCompleted = AddressOf Me.OnfvRptDCRETURNOperationCompleted
            End If
            ' Starts the request without waiting for the reply.
            Me.InvokeAsync("fvRptDCRETURN", New Object() {sConnStr, Billno, Brcod, wusr, wpwd}, Me.fvRptDCRETURNOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptDCRETURNOperationCompleted(ByVal arg As Object)
            ' Skips raising when fvRptDCRETURNCompleted has no subscriber.
            If (Not (Me.fvRptDCRETURNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation arrive in the event args, not as thrown exceptions.
                RaiseEvent fvRptDCRETURNCompleted(Me, New fvRptDCRETURNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptVANbill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptVANbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Five values with no Typ, sent in declared order.
            Dim results() As Object = Me.Invoke("fvRptVANbill", New Object() {sConnStr, Billno, Brcod, wusr, wpwd})
            ' The reply's first element must be a DataSet or the cast throws.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptVANbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fvRptVANbillAsync(sConnStr, Billno, Brcod, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' A non-Nothing userState must differ from that of any call still pending on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub fvRptVANbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binds the completion delegate on first use only.
            If (Me.fvRptVANbillOperationCompleted Is Nothing) Then
                Me.fvRptVANbillOperationCompleted = AddressOf Me.OnfvRptVANbillOperationCompleted
            End If
            ' Non-blocking; the result returns through OnfvRptVANbillOperationCompleted.
            Me.InvokeAsync("fvRptVANbill", New Object() {sConnStr, Billno, Brcod, wusr, wpwd}, Me.fvRptVANbillOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptVANbillOperationCompleted(ByVal arg As Object)
            ' Nothing here means no handler, and the completion is dropped.
            If (Not (Me.fvRptVANbillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive Error and Cancelled along with the result and must check them
                ' first.
                RaiseEvent fvRptVANbillCompleted(Me, New fvRptVANbillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptQUOTE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptQUOTE(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Six values including Typ; element order must track the parameter list.
            Dim results() As Object = Me.Invoke("fvRptQUOTE", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd})
            ' Element 0 is returned as a DataSet; a non-DataSet value throws.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptQUOTEAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as the state object.
            Me.fvRptQUOTEAsync(sConnStr, Billno, Brcod, Typ, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState is echoed back; when not Nothing it must be unique among pending calls.
        ''' </summary>
        Public Overloads Sub fvRptQUOTEAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily creates the completion delegate once per instance.
            If (Me.fvRptQUOTEOperationCompleted Is Nothing) Then
                Me.fvRptQUOTEOperationCompleted = AddressOf Me.OnfvRptQUOTEOperationCompleted
            End If
            ' Returns immediately; the outcome is delivered later on the captured context.
            Me.InvokeAsync("fvRptQUOTE", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd}, Me.fvRptQUOTEOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptQUOTEOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result is discarded without building event args.
            If (Not (Me.fvRptQUOTECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures are reported through Error on the typed args.
                RaiseEvent fvRptQUOTECompleted(Me, New fvRptQUOTECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptRFP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptRFP(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Five values without Typ, matched to parameters by position.
            Dim results() As Object = Me.Invoke("fvRptRFP", New Object() {sConnStr, Billno, Brcod, wusr, wpwd})
            ' Casts element 0 to DataSet; Nothing stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptRFPAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fvRptRFPAsync(sConnStr, Billno, Brcod, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' A non-Nothing userState must not be shared with another pending call on this instance.
        ''' </summary>
        Public Overloads Sub fvRptRFPAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' One-time creation of the completion delegate.
            If (Me.fvRptRFPOperationCompleted Is Nothing) Then
                Me.fvRptRFPOperationCompleted = AddressOf Me.OnfvRptRFPOperationCompleted
            End If
            ' Starts the call and returns without blocking.
            Me.InvokeAsync("fvRptRFP", New Object() {sConnStr, Billno, Brcod, wusr, wpwd}, Me.fvRptRFPOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptRFPOperationCompleted(ByVal arg As Object)
            ' Returns silently when fvRptRFPCompleted has no handler.
            If (Not (Me.fvRptRFPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through for the handler to test before reading
                ' data.
                RaiseEvent fvRptRFPCompleted(Me, New fvRptRFPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptTFRbill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptTFRbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Six values including Typ, in the same positions as fvRptbill.
            Dim results() As Object = Me.Invoke("fvRptTFRbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd})
            ' Element 0 must be a DataSet or InvalidCastException is thrown.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptTFRbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String)
            ' Forwards with Nothing as the state object.
            Me.fvRptTFRbillAsync(sConnStr, Billno, Brcod, Typ, wusr, wpwd, Nothing)
        End Sub

        ''' <summary>
        ''' userState is echoed in the completion event and must be unique among pending calls when
        ''' not Nothing.
        ''' </summary>
        Public Overloads Sub fvRptTFRbillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazily binds the completion delegate the first time only.
            If (Me.fvRptTFRbillOperationCompleted Is Nothing) Then
                Me.fvRptTFRbillOperationCompleted = AddressOf Me.OnfvRptTFRbillOperationCompleted
            End If
            ' Non-blocking start; the reply comes back through OnfvRptTFRbillOperationCompleted.
            Me.InvokeAsync("fvRptTFRbill", New Object() {sConnStr, Billno, Brcod, Typ, wusr, wpwd}, Me.fvRptTFRbillOperationCompleted, userState)
        End Sub

        Private Sub OnfvRptTFRbillOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completion is ignored.
            If (Not (Me.fvRptTFRbillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry any Error, so a failed call still raises this event.
                RaiseEvent fvRptTFRbillCompleted(Me, New fvRptTFRbillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptSalesreturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function fvRptSalesreturn(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal WUSR As String, ByVal WPWD As String) As System.Data.DataSet
            ' The credential parameters are named WUSR and WPWD here, and with wrapped literal
            ' style those names become the request's element names. Because XML names are
            ' case-sensitive, they are sent in upper case, unlike the lower-case names in the
            ' other operations, and renaming them changes what the service receives.
            Dim results() As Object = Me.Invoke("fvRptSalesreturn", New Object() {sConnStr, Billno, Brcod, Typ, WUSR, WPWD})
            ' Element 0 is cast to DataSet; another type throws, and Nothing passes through.
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub fvRptSalesreturnAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal WUSR As String, ByVal WPWD As String)
            ' Forwards to the overload that takes a state object, supplying Nothing as userState.
            Me.fvRptSalesreturnAsync(sConnStr, Billno, Brcod, Typ, WUSR, WPWD, Nothing)
        End Sub

    End Class

End Namespace
