' Wraps a set of remote SOAP operations as methods of a client proxy, each exposed three ways: a
' blocking call, an asynchronous start without caller state, and an asynchronous start with caller
' state. The blocking call hands the operation name and an ordered argument array to the inherited
' Invoke and casts the first reply value. Both asynchronous overloads funnel into InvokeAsync with
' a per-operation callback. That callback repackages the framework's result into an
' operation-specific event argument and raises the matching Completed event. Each callback
' delegate is created lazily on its first asynchronous call and then reused, and a completion is
' only surfaced when a handler is attached.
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
        
        '''<remarks/>
        Public Overloads Sub GET_ACMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            ' The completion delegate is built only when its field is still Nothing, so repeated
            ' asynchronous calls share one delegate instance instead of allocating a new one each
            ' time.
            If (Me.GET_ACMASAUTOCOMPLETEOperationCompleted Is Nothing) Then
                ' InvokeAsync later runs this handler through the synchronization context that was
                ' current when the call began, so a UI caller's handler runs back on its own
                ' thread.
                Me.GET_ACMASAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_ACMASAUTOCOMPLETEOperationCompleted
            End If
            ' The operation name string, not this Sub's name, selects the SOAP method, and the
            ' array must list the arguments in that method's parameter order. userState travels
            ' untouched to the completion event so a caller can tell overlapping requests apart.
            ' The call returns at once, and failures surface only in the event's Error.
            Me.InvokeAsync("GET_ACMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_ACMASAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes the completion object as a plain Object because the callback delegate type that
        ''' InvokeAsync expects fixes that signature.
        ''' </summary>
        Private Sub OnGET_ACMASAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            ' GET_ACMASAUTOCOMPLETECompletedEvent is the hidden backing field Visual Basic creates
            ' for the event; testing it skips the work when nobody subscribed, so an unobserved
            ' result or fault is simply dropped.
            If (Not (Me.GET_ACMASAUTOCOMPLETECompletedEvent) Is Nothing) Then
                ' The cast succeeds because InvokeAsync passes InvokeCompletedEventArgs to its
                ' callback; Results holds the reply values in reply order.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a failed
                ' call still raises this event, carrying its exception in Error instead of
                ' throwing it on the caller's thread.
                RaiseEvent GET_ACMASAUTOCOMPLETECompleted(Me, New GET_ACMASAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_JOBACMASAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_JOBACMASAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            ' Invoke blocks until the reply arrives, sending the four strings as child elements of
            ' a wrapped, literal request named after the operation; a SOAP fault or transport
            ' failure is thrown here rather than returned.
            Dim results() As Object = Me.Invoke("GET_JOBACMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            ' The reply is deserialized against this method's String return type, so index 0 holds
            ' a String or Nothing, and CType only retypes it; a missing value reaches the caller
            ' as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_JOBACMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' Passing Nothing as userState means handlers cannot tell apart concurrent calls
            ' started through this overload.
            Me.GET_JOBACMASAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_JOBACMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.GET_JOBACMASAUTOCOMPLETEOperationCompleted Is Nothing) Then
                Me.GET_JOBACMASAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_JOBACMASAUTOCOMPLETEOperationCompleted
            End If
            ' The callback field is separate for each operation, so completions of different
            ' operations never reach each other's events.
            Me.InvokeAsync("GET_JOBACMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_JOBACMASAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_JOBACMASAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_JOBACMASAUTOCOMPLETECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler attached after the call started still receives this event, because the
                ' subscriber check runs at completion time, not at start.
                RaiseEvent GET_JOBACMASAUTOCOMPLETECompleted(Me, New GET_JOBACMASAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_SALESMANAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SALESMANAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            ' Arguments are matched by position, so swapping PrefixText and Cs in this array would
            ' send each value under the other's element name with no compile-time error.
            Dim results() As Object = Me.Invoke("GET_SALESMANAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SALESMANAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' Delegates to the five-argument overload so both entry points share one start path
            ' and one callback.
            Me.GET_SALESMANAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SALESMANAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.GET_SALESMANAUTOCOMPLETEOperationCompleted Is Nothing) Then
                Me.GET_SALESMANAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_SALESMANAUTOCOMPLETEOperationCompleted
            End If
            ' A second call may start before the first completes; both share the same callback and
            ' event, so only userState separates their results.
            Me.InvokeAsync("GET_SALESMANAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_SALESMANAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SALESMANAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SALESMANAUTOCOMPLETECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires once for each call, including cancelled ones, where Cancelled is
                ' True and no result should be read.
                RaiseEvent GET_SALESMANAUTOCOMPLETECompleted(Me, New GET_SALESMANAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_LOCATIONAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_LOCATIONAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            ' Worked example: with PrefixText "ab", Invoke builds a request element named
            ' GET_LOCATIONAUTOCOMPLETE whose children PrefixText, Wusr, Wpwd and Cs carry "ab" and
            ' the other three strings, in that order.
            Dim results() As Object = Me.Invoke("GET_LOCATIONAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_LOCATIONAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' Convenience overload; its completion event reports a UserState of Nothing.
            Me.GET_LOCATIONAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_LOCATIONAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.GET_LOCATIONAUTOCOMPLETEOperationCompleted Is Nothing) Then
                Me.GET_LOCATIONAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_LOCATIONAUTOCOMPLETEOperationCompleted
            End If
            ' A misspelled operation name here would compile but fail at run time when InvokeAsync
            ' cannot resolve it to a method of this class.
            Me.InvokeAsync("GET_LOCATIONAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_LOCATIONAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_LOCATIONAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_LOCATIONAUTOCOMPLETECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_LOCATIONAUTOCOMPLETECompleted(Me, New GET_LOCATIONAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_PROMASAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_PROMASAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            ' Empty or Nothing strings pass straight through without any checking here, so how a
            ' blank prefix is treated depends only on the service's reply.
            Dim results() As Object = Me.Invoke("GET_PROMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_PROMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' Same delegation as the other convenience overloads, with no caller state.
            Me.GET_PROMASAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_PROMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.GET_PROMASAUTOCOMPLETEOperationCompleted Is Nothing) Then
                Me.GET_PROMASAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_PROMASAUTOCOMPLETEOperationCompleted
            End If
            ' Shares GET_PROMASAUTOCOMPLETEOperationCompleted with every later asynchronous call
            ' of this operation once it has been created.
            Me.InvokeAsync("GET_PROMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_PROMASAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_PROMASAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_PROMASAUTOCOMPLETECompletedEvent) Is Nothing) Then
                ' Builds the operation's own event args from the framework result so that handlers
                ' receive a type specific to this operation.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_PROMASAUTOCOMPLETECompleted(Me, New GET_PROMASAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_JOBPROMASAUTOCOMPLETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_JOBPROMASAUTOCOMPLETE(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As String
            ' The first attribute argument becomes the SOAPAction header, so it, the namespace
            ' values and the name passed to Invoke must stay in step with the service definition.
            Dim results() As Object = Me.Invoke("GET_JOBPROMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_JOBPROMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String)
            ' Starts the lookup without state; the result arrives only through
            ' GET_JOBPROMASAUTOCOMPLETECompleted.
            Me.GET_JOBPROMASAUTOCOMPLETEAsync(PrefixText, Wusr, Wpwd, Cs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_JOBPROMASAUTOCOMPLETEAsync(ByVal PrefixText As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String, ByVal userState As Object)
            If (Me.GET_JOBPROMASAUTOCOMPLETEOperationCompleted Is Nothing) Then
                Me.GET_JOBPROMASAUTOCOMPLETEOperationCompleted = AddressOf Me.OnGET_JOBPROMASAUTOCOMPLETEOperationCompleted
            End If
            ' Returns immediately; the argument array is built now, so later changes to the
            ' caller's variables do not affect the request.
            Me.InvokeAsync("GET_JOBPROMASAUTOCOMPLETE", New Object() {PrefixText, Wusr, Wpwd, Cs}, Me.GET_JOBPROMASAUTOCOMPLETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_JOBPROMASAUTOCOMPLETEOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_JOBPROMASAUTOCOMPLETECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context, so a handler may touch UI controls directly when
                ' the call was started from a UI thread.
                RaiseEvent GET_JOBPROMASAUTOCOMPLETECompleted(Me, New GET_JOBPROMASAUTOCOMPLETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStockforVanSale", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockforVanSale(ByVal sCons As String, ByVal code As String, ByVal brcod As String, ByVal LocId As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' LocId is a Double and is serialized as an XML double; whole values such as 3 go out
            ' exactly, while integers above 2^53 could lose precision. The six arguments are sent
            ' in the order shown, which differs from the lookups, with the credentials last.
            Dim results() As Object = Me.Invoke("GetStockforVanSale", New Object() {sCons, code, brcod, LocId, wusr, wpwd})
            ' The DataSet is rebuilt on the client from the schema and rows in the reply, so it is
            ' a detached copy; edits to it stay local unless sent through another call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStockforVanSaleAsync(ByVal sCons As String, ByVal code As String, ByVal brcod As String, ByVal LocId As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Passes Nothing as userState, matching the pattern of the other convenience
            ' overloads.
            Me.GetStockforVanSaleAsync(sCons, code, brcod, LocId, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStockforVanSaleAsync(ByVal sCons As String, ByVal code As String, ByVal brcod As String, ByVal LocId As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.GetStockforVanSaleOperationCompleted Is Nothing) Then
                Me.GetStockforVanSaleOperationCompleted = AddressOf Me.OnGetStockforVanSaleOperationCompleted
            End If
            ' The Double LocId is boxed into the Object array and serialized exactly as in the
            ' blocking call.
            Me.InvokeAsync("GetStockforVanSale", New Object() {sCons, code, brcod, LocId, wusr, wpwd}, Me.GetStockforVanSaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStockforVanSaleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStockforVanSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw Results array; the DataSet is the first element
                ' when the call succeeded.
                RaiseEvent GetStockforVanSaleCompleted(Me, New GetStockforVanSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdateOfferBillPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdateOfferBillPOS(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Couid As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal OfferDet As String) As String
            ' Ts is sent like any other argument, and because it is ByRef, the reply carries an
            ' updated Ts as well as the return value.
            Dim results() As Object = Me.Invoke("fsUpdateOfferBillPOS", New Object() {Ts, sCons, DT, Usr, Decpos, Couid, Orddet, Paydet, OfferDet})
            ' Reply values come back with the return value first and then each ByRef parameter, so
            ' index 1 is the new Ts; it overwrites the caller's variable even if the return value
            ' is ignored.
            Ts = CType(results(1),String)
            ' The operation's own string result is at index 0 and is returned after Ts has already
            ' been updated.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdateOfferBillPOSAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Couid As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal OfferDet As String)
            ' Ts is ByVal in both asynchronous overloads, so the caller's variable is never
            ' changed; the updated value travels only inside the Results array given to the
            ' completion event args.
            Me.fsUpdateOfferBillPOSAsync(Ts, sCons, DT, Usr, Decpos, Couid, Orddet, Paydet, OfferDet, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdateOfferBillPOSAsync(ByVal Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Couid As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal OfferDet As String, ByVal userState As Object)
            If (Me.fsUpdateOfferBillPOSOperationCompleted Is Nothing) Then
                Me.fsUpdateOfferBillPOSOperationCompleted = AddressOf Me.OnfsUpdateOfferBillPOSOperationCompleted
            End If
            ' Decpos and Couid are Integers; Orddet, Paydet and OfferDet are sent verbatim as
            ' text, and this proxy neither inspects nor validates their contents.
            Me.InvokeAsync("fsUpdateOfferBillPOS", New Object() {Ts, sCons, DT, Usr, Decpos, Couid, Orddet, Paydet, OfferDet}, Me.fsUpdateOfferBillPOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsUpdateOfferBillPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fsUpdateOfferBillPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because Results holds both reply values here, the event args receive the new Ts
                ' at index 1 alongside the returned string.
                RaiseEvent fsUpdateOfferBillPOSCompleted(Me, New fsUpdateOfferBillPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetWritegridbill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetWritegridbill(ByVal sCons As String, ByVal code As String, ByVal Stid As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Stid is a Double like LocId, and the same precision limit applies to very large ids.
            Dim results() As Object = Me.Invoke("fvGetWritegridbill", New Object() {sCons, code, Stid, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetWritegridbillAsync(ByVal sCons As String, ByVal code As String, ByVal Stid As Double, ByVal wusr As String, ByVal wpwd As String)
            ' No caller state; use the six-argument overload to correlate overlapping grid
            ' requests.
            Me.fvGetWritegridbillAsync(sCons, code, Stid, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetWritegridbillAsync(ByVal sCons As String, ByVal code As String, ByVal Stid As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetWritegridbillOperationCompleted Is Nothing) Then
                Me.fvGetWritegridbillOperationCompleted = AddressOf Me.OnfvGetWritegridbillOperationCompleted
            End If
            ' Identical in argument order to fvGetWritegridbill; only the operation name differs,
            ' so confusing the two names would query the other grid without any error.
            Me.InvokeAsync("fvGetWritegridbill", New Object() {sCons, code, Stid, wusr, wpwd}, Me.fvGetWritegridbillOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetWritegridbillOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetWritegridbillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fired even when the call failed, so handlers should check Error before reading
                ' the DataSet result.
                RaiseEvent fvGetWritegridbillCompleted(Me, New fvGetWritegridbillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetWritegridsret", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetWritegridsret(ByVal sCons As String, ByVal code As String, ByVal Stid As Double, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Same five positional arguments as fvGetWritegridbill, sent under the
            ' fvGetWritegridsret operation name and SOAPAction.
            Dim results() As Object = Me.Invoke("fvGetWritegridsret", New Object() {sCons, code, Stid, wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetWritegridsretAsync(ByVal sCons As String, ByVal code As String, ByVal Stid As Double, ByVal wusr As String, ByVal wpwd As String)
            ' Convenience overload delegating with Nothing as userState.
            Me.fvGetWritegridsretAsync(sCons, code, Stid, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetWritegridsretAsync(ByVal sCons As String, ByVal code As String, ByVal Stid As Double, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fvGetWritegridsretOperationCompleted Is Nothing) Then
                Me.fvGetWritegridsretOperationCompleted = AddressOf Me.OnfvGetWritegridsretOperationCompleted
            End If
            ' Uses its own callback field, so a pending fvGetWritegridbill call and this one
            ' complete through separate events.
            Me.InvokeAsync("fvGetWritegridsret", New Object() {sCons, code, Stid, wusr, wpwd}, Me.fvGetWritegridsretOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetWritegridsretOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetWritegridsretCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the reply on the captured context; with no subscriber at completion,
                ' the returned DataSet is discarded.
                RaiseEvent fvGetWritegridsretCompleted(Me, New fvGetWritegridsretCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptbill_PayPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptbill_PayPOS(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As System.Data.DataSet
            ' Unlike the lookups, this call carries no user or password arguments; Typ is an
            ' Integer sent as the fourth positional value.
            Dim results() As Object = Me.Invoke("fvRptbill_PayPOS", New Object() {sConnStr, Billno, Brcod, Typ})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvRptbill_PayPOSAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer)
            ' Delegates with Nothing as userState, so concurrent report requests cannot be told
            ' apart by their events.
            Me.fvRptbill_PayPOSAsync(sConnStr, Billno, Brcod, Typ, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvRptbill_PayPOSAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal userState As Object)
            If (Me.fvRptbill_PayPOSOperationCompleted Is Nothing) Then
                Me.fvRptbill_PayPOSOperationCompleted = AddressOf Me.OnfvRptbill_PayPOSOperationCompleted
            End If
            ' Arguments are copied into a new array at call time, matching the blocking call's
            ' order.
            Me.InvokeAsync("fvRptbill_PayPOS", New Object() {sConnStr, Billno, Brcod, Typ}, Me.fvRptbill_PayPOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptbill_PayPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvRptbill_PayPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards cancellation and errors unchanged; a cancelled report call raises the
                ' event with Cancelled set.
                RaiseEvent fvRptbill_PayPOSCompleted(Me, New fvRptbill_PayPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptbillPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptbillPOS(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As System.Data.DataSet
            ' Same four arguments as fvRptbill_PayPOS, sent to the fvRptbillPOS operation instead;
            ' both return a DataSet built from the reply.
            Dim results() As Object = Me.Invoke("fvRptbillPOS", New Object() {sConnStr, Billno, Brcod, Typ})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvRptbillPOSAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer)
            ' Starts the report request without caller state.
            Me.fvRptbillPOSAsync(sConnStr, Billno, Brcod, Typ, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvRptbillPOSAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal userState As Object)
            If (Me.fvRptbillPOSOperationCompleted Is Nothing) Then
                Me.fvRptbillPOSOperationCompleted = AddressOf Me.OnfvRptbillPOSOperationCompleted
            End If
            ' Creates OnfvRptbillPOSOperationCompleted's delegate once, then reuses it for later
            ' report requests.
            Me.InvokeAsync("fvRptbillPOS", New Object() {sConnStr, Billno, Brcod, Typ}, Me.fvRptbillPOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptbillPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvRptbillPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The report DataSet is available only through the event args built from Results,
                ' since the asynchronous start returns nothing.
                RaiseEvent fvRptbillPOSCompleted(Me, New fvRptbillPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
