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
        Public Overloads Sub fvGetExprptAsync(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal sCode As String, ByVal Sopt As Integer, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards to the overload that takes userState, passing Nothing, so the completion
            ' event arguments report Nothing as their UserState; callers that run several report
            ' requests at once and must tell their results apart should call the longer overload
            ' with their own token.
            Me.fvGetExprptAsync(sCons, Dtf, Dtt, Opt, sCode, Sopt, Brcod, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetExprptAsync(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal sCode As String, ByVal Sopt As Integer, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in this field, so later
            ' calls reuse one callback instead of allocating a new delegate each time; every
            ' operation in this class keeps its own field, so a completion is never routed to
            ' another operation's handler.
            If (Me.fvGetExprptOperationCompleted Is Nothing) Then
                Me.fvGetExprptOperationCompleted = AddressOf Me.OnfvGetExprptOperationCompleted
            End If
            ' InvokeAsync returns at once without waiting for the service; the nine values are
            ' sent in the order written, which must keep matching the parameter order of the
            ' service operation because the proxy pairs them by position. When the reply arrives,
            ' or the call fails or is cancelled, the cached delegate is called with an
            ' InvokeCompletedEventArgs that carries the same userState given here.
            Me.InvokeAsync("fvGetExprpt", New Object() {sCons, Dtf, Dtt, Opt, sCode, Sopt, Brcod, Wusr, Wpwd}, Me.fvGetExprptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of the InvokeAsync call above; its parameter is typed Object
        ''' because InvokeAsync takes a SendOrPostCallback, so the value has to be cast back to
        ''' InvokeCompletedEventArgs before its parts can be read.
        ''' </summary>
        Private Sub OnfvGetExprptOperationCompleted(ByVal arg As Object)
            ' fvGetExprptCompletedEvent is the backing field Visual Basic creates for the event;
            ' it is Nothing while no handler is attached, and in that case the finished call is
            ' dropped without building event arguments.
            If (Not (Me.fvGetExprptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' handler has to check Error and Cancelled itself before it relies on the returned
                ' data.
                RaiseEvent fvGetExprptCompleted(Me, New fvGetExprptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPROMOCREATE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPROMOCREATE(ByVal sCons As String, ByVal Code As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the SOAP reply comes back and returns an
            ' Object array with the return value at index 0, followed by any ByRef values; a SOAP
            ' fault or a transport failure is raised here as an exception, not returned as a
            ' value.
            Dim results() As Object = Me.Invoke("fvGetPROMOCREATE", New Object() {sCons, Code, Opt, wusr, wpwd})
            ' Index 0 holds the DataSet sent back by the service; if that element were Nothing,
            ' CType would pass Nothing through and the caller would receive Nothing instead of an
            ' empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPROMOCREATEAsync(ByVal sCons As String, ByVal Code As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String)
            ' The short overload, with Nothing as the userState, is the form to use when only one
            ' such request is pending at a time.
            Me.fvGetPROMOCREATEAsync(sCons, Code, Opt, wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPROMOCREATEAsync(ByVal sCons As String, ByVal Code As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Same lazy, one-time setup of the callback as the other operations, kept in this
            ' operation's own field.
            If (Me.fvGetPROMOCREATEOperationCompleted Is Nothing) Then
                Me.fvGetPROMOCREATEOperationCompleted = AddressOf Me.OnfvGetPROMOCREATEOperationCompleted
            End If
            ' Code and Opt are both Strings here, and the order of sCons, Code, Opt, wusr and wpwd
            ' is the same as in the blocking fvGetPROMOCREATE above.
            Me.InvokeAsync("fvGetPROMOCREATE", New Object() {sCons, Code, Opt, wusr, wpwd}, Me.fvGetPROMOCREATEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPROMOCREATEOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached; the reply is then discarded.
            If (Not (Me.fvGetPROMOCREATECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed to the event arguments as it is, so index 0 is the
                ' same DataSet that the blocking call would return.
                RaiseEvent fvGetPROMOCREATECompleted(Me, New fvGetPROMOCREATECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSTOCKPOST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSTOCKPOST(ByVal sCons As String, ByVal BRCOD As String, ByVal Dt As String) As Double
            ' Sends only three values and returns a single number instead of a DataSet, so the
            ' reply carries no rows.
            Dim results() As Object = Me.Invoke("fvGetSTOCKPOST", New Object() {sCons, BRCOD, Dt})
            ' The reply is cast to Double; if the element were Nothing, CType would give 0, so a
            ' missing value could not be told apart from a real zero.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSTOCKPOSTAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal Dt As String)
            ' Forwards with a Nothing userState, like the other short overloads.
            Me.fvGetSTOCKPOSTAsync(sCons, BRCOD, Dt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSTOCKPOSTAsync(ByVal sCons As String, ByVal BRCOD As String, ByVal Dt As String, ByVal userState As Object)
            ' The callback field is filled on the first asynchronous call and reused on every
            ' later one.
            If (Me.fvGetSTOCKPOSTOperationCompleted Is Nothing) Then
                Me.fvGetSTOCKPOSTOperationCompleted = AddressOf Me.OnfvGetSTOCKPOSTOperationCompleted
            End If
            ' The argument order sCons, BRCOD, Dt must stay the same as in fvGetSTOCKPOST, because
            ' both are sent under the same operation name.
            Me.InvokeAsync("fvGetSTOCKPOST", New Object() {sCons, BRCOD, Dt}, Me.fvGetSTOCKPOSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSTOCKPOSTOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the numeric result is not delivered anywhere.
            If (Not (Me.fvGetSTOCKPOSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments wrap the raw Results array, where index 0 holds the Double
                ' described above.
                RaiseEvent fvGetSTOCKPOSTCompleted(Me, New fvGetSTOCKPOSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSTOCKPOSTALLBRANCHES", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSTOCKPOSTALLBRANCHES(ByVal sCons As String, ByVal Dt As String) As System.Data.DataSet
            ' Takes the same sCons and Dt as fvGetSTOCKPOST but no BRCOD, and returns a DataSet
            ' instead of one number.
            Dim results() As Object = Me.Invoke("fvGetSTOCKPOSTALLBRANCHES", New Object() {sCons, Dt})
            ' A Nothing element would reach the caller as Nothing, not as an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSTOCKPOSTALLBRANCHESAsync(ByVal sCons As String, ByVal Dt As String)
            Me.fvGetSTOCKPOSTALLBRANCHESAsync(sCons, Dt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSTOCKPOSTALLBRANCHESAsync(ByVal sCons As String, ByVal Dt As String, ByVal userState As Object)
            ' Lazy creation of the completion delegate, one field per operation.
            If (Me.fvGetSTOCKPOSTALLBRANCHESOperationCompleted Is Nothing) Then
                Me.fvGetSTOCKPOSTALLBRANCHESOperationCompleted = AddressOf Me.OnfvGetSTOCKPOSTALLBRANCHESOperationCompleted
            End If
            ' Only two values are sent; their order must match the service operation.
            Me.InvokeAsync("fvGetSTOCKPOSTALLBRANCHES", New Object() {sCons, Dt}, Me.fvGetSTOCKPOSTALLBRANCHESOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSTOCKPOSTALLBRANCHESOperationCompleted(ByVal arg As Object)
            ' No handler attached means the event is not raised and the reply is lost.
            If (Not (Me.fvGetSTOCKPOSTALLBRANCHESCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSTOCKPOSTALLBRANCHESCompleted(Me, New fvGetSTOCKPOSTALLBRANCHESCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_OFFER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_OFFER(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String) As System.Data.DataSet
            ' sCode is a Double, so it is serialized as a number; a caller holding the code as
            ' text has to convert it before calling.
            Dim results() As Object = Me.Invoke("fvGET_OFFER", New Object() {sConnStr, sCode, USR, PWD})
            ' Index 0 carries the returned DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGET_OFFERAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String)
            ' The short form passes Nothing as userState, so concurrent replies cannot be told
            ' apart in the handler.
            Me.fvGET_OFFERAsync(sConnStr, sCode, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGET_OFFERAsync(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' The callback is set up only once and reused by later calls.
            If (Me.fvGET_OFFEROperationCompleted Is Nothing) Then
                Me.fvGET_OFFEROperationCompleted = AddressOf Me.OnfvGET_OFFEROperationCompleted
            End If
            ' The argument order sConnStr, sCode, USR, PWD is the same as in the blocking call.
            Me.InvokeAsync("fvGET_OFFER", New Object() {sConnStr, sCode, USR, PWD}, Me.fvGET_OFFEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGET_OFFEROperationCompleted(ByVal arg As Object)
            ' With no subscriber the completion is ignored.
            If (Not (Me.fvGET_OFFERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are carried along, so a failed lookup reaches the handler
                ' instead of being thrown.
                RaiseEvent fvGET_OFFERCompleted(Me, New fvGET_OFFERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddOFFER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddOFFER(ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String) As Boolean
            ' Here Ts is sent before sCons, the reverse of the connection-first order used by most
            ' operations in this class, so callers must not swap them.
            Dim results() As Object = Me.Invoke("fbAddOFFER", New Object() {Ts, sCons, USR, PWD})
            ' The Boolean reply is cast; a Nothing element would become False, which reads the
            ' same as a refused save.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddOFFERAsync(ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String)
            ' Forwards with Nothing as userState.
            Me.fbAddOFFERAsync(Ts, sCons, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddOFFERAsync(ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' One delegate per operation, created on first use.
            If (Me.fbAddOFFEROperationCompleted Is Nothing) Then
                Me.fbAddOFFEROperationCompleted = AddressOf Me.OnfbAddOFFEROperationCompleted
            End If
            ' The four values are sent as Ts, sCons, USR, PWD, the same order as fbAddOFFER.
            Me.InvokeAsync("fbAddOFFER", New Object() {Ts, sCons, USR, PWD}, Me.fbAddOFFEROperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddOFFEROperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.fbAddOFFERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean result stays at index 0 of Results.
                RaiseEvent fbAddOFFERCompleted(Me, New fbAddOFFERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddOFFERLINKED", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddOFFERLINKED(ByVal ID As Double, ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String) As Boolean
            ' ID is a Double in first place, followed by Ts and then sCons, so the order differs
            ' from fbAddOFFER by one leading value; a reordered argument would still be accepted
            ' and sent, which makes such a slip hard to notice.
            Dim results() As Object = Me.Invoke("fbAddOFFERLINKED", New Object() {ID, Ts, sCons, USR, PWD})
            ' A Nothing element would cast to False, the same as a failed insert.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddOFFERLINKEDAsync(ByVal ID As Double, ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String)
            ' Short form with a Nothing userState.
            Me.fbAddOFFERLINKEDAsync(ID, Ts, sCons, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddOFFERLINKEDAsync(ByVal ID As Double, ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' Lazy, one-time creation of the callback.
            If (Me.fbAddOFFERLINKEDOperationCompleted Is Nothing) Then
                Me.fbAddOFFERLINKEDOperationCompleted = AddressOf Me.OnfbAddOFFERLINKEDOperationCompleted
            End If
            ' The five values keep the order ID, Ts, sCons, USR, PWD.
            Me.InvokeAsync("fbAddOFFERLINKED", New Object() {ID, Ts, sCons, USR, PWD}, Me.fbAddOFFERLINKEDOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddOFFERLINKEDOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when no handler is attached.
            If (Not (Me.fbAddOFFERLINKEDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the Boolean result together with any error or cancellation.
                RaiseEvent fbAddOFFERLINKEDCompleted(Me, New fbAddOFFERLINKEDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSPLRATE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddSPLRATE(ByVal BRCOD As String, ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String) As Boolean
            ' BRCOD comes first and Ts second, ahead of sCons, an order found only in this
            ' operation.
            Dim results() As Object = Me.Invoke("fbAddSPLRATE", New Object() {BRCOD, Ts, sCons, USR, PWD})
            ' As with the other Boolean operations, a Nothing element would read as False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbAddSPLRATEAsync(ByVal BRCOD As String, ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String)
            ' Forwards with Nothing as userState.
            Me.fbAddSPLRATEAsync(BRCOD, Ts, sCons, USR, PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbAddSPLRATEAsync(ByVal BRCOD As String, ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String, ByVal userState As Object)
            ' The callback field is filled once and then reused.
            If (Me.fbAddSPLRATEOperationCompleted Is Nothing) Then
                Me.fbAddSPLRATEOperationCompleted = AddressOf Me.OnfbAddSPLRATEOperationCompleted
            End If
            ' The argument order must stay BRCOD, Ts, sCons, USR, PWD.
            Me.InvokeAsync("fbAddSPLRATE", New Object() {BRCOD, Ts, sCons, USR, PWD}, Me.fbAddSPLRATEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddSPLRATEOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event.
            If (Not (Me.fbAddSPLRATECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged.
                RaiseEvent fbAddSPLRATECompleted(Me, New fbAddSPLRATECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvSrch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvSrch(ByVal sConnStr As String, ByVal sQuery As String) As System.Data.DataSet
            ' sQuery is sent exactly as given; this proxy neither checks nor changes its text, and
            ' only two values are sent, with no user or password.
            Dim results() As Object = Me.Invoke("fvSrch", New Object() {sConnStr, sQuery})
            ' The DataSet at index 0 is returned as it is.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvSrchAsync(ByVal sConnStr As String, ByVal sQuery As String)
            ' Short form with a Nothing userState.
            Me.fvSrchAsync(sConnStr, sQuery, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvSrchAsync(ByVal sConnStr As String, ByVal sQuery As String, ByVal userState As Object)
            ' The delegate is created once and kept for later calls.
            If (Me.fvSrchOperationCompleted Is Nothing) Then
                Me.fvSrchOperationCompleted = AddressOf Me.OnfvSrchOperationCompleted
            End If
            ' The two values are sent in the order sConnStr, sQuery.
            Me.InvokeAsync("fvSrch", New Object() {sConnStr, sQuery}, Me.fvSrchOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvSrchOperationCompleted(ByVal arg As Object)
            ' The event fires only if a handler is attached.
            If (Not (Me.fvSrchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets the raw Results array and must check Error first.
                RaiseEvent fvSrchCompleted(Me, New fvSrchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptPurchaseReturnDebitnote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptPurchaseReturnDebitnote(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Typ is the only Integer here and sits fourth, between Brcod and Wusr; six values are
            ' sent in all.
            Dim results() As Object = Me.Invoke("fvRptPurchaseReturnDebitnote", New Object() {sConnStr, Billno, Brcod, Typ, Wusr, Wpwd})
            ' Index 0 holds the returned DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvRptPurchaseReturnDebitnoteAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Wusr As String, ByVal Wpwd As String)
            ' Forwards with Nothing as userState.
            Me.fvRptPurchaseReturnDebitnoteAsync(sConnStr, Billno, Brcod, Typ, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvRptPurchaseReturnDebitnoteAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Lazy creation of the callback, one field per operation.
            If (Me.fvRptPurchaseReturnDebitnoteOperationCompleted Is Nothing) Then
                Me.fvRptPurchaseReturnDebitnoteOperationCompleted = AddressOf Me.OnfvRptPurchaseReturnDebitnoteOperationCompleted
            End If
            ' The six values must keep the order sConnStr, Billno, Brcod, Typ, Wusr, Wpwd.
            Me.InvokeAsync("fvRptPurchaseReturnDebitnote", New Object() {sConnStr, Billno, Brcod, Typ, Wusr, Wpwd}, Me.fvRptPurchaseReturnDebitnoteOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptPurchaseReturnDebitnoteOperationCompleted(ByVal arg As Object)
            ' With no subscriber the reply is discarded.
            If (Not (Me.fvRptPurchaseReturnDebitnoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled reach the handler instead of being thrown.
                RaiseEvent fvRptPurchaseReturnDebitnoteCompleted(Me, New fvRptPurchaseReturnDebitnoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSalesSummary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSalesSummary(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String) As System.Data.DataSet
            ' FromDt and ToDt are plain strings, so their format is whatever the caller builds;
            ' the proxy does not parse or check them, or compare the two.
            Dim results() As Object = Me.Invoke("fvGetSalesSummary", New Object() {sConnStr, FromDt, ToDt, BRCOD})
            ' The returned DataSet is passed back to the caller as it is.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSalesSummaryAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String)
            ' Short form with a Nothing userState.
            Me.fvGetSalesSummaryAsync(sConnStr, FromDt, ToDt, BRCOD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSalesSummaryAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal userState As Object)
            ' The callback is created on the first asynchronous call.
            If (Me.fvGetSalesSummaryOperationCompleted Is Nothing) Then
                Me.fvGetSalesSummaryOperationCompleted = AddressOf Me.OnfvGetSalesSummaryOperationCompleted
            End If
            ' The four values are sent as sConnStr, FromDt, ToDt, BRCOD.
            Me.InvokeAsync("fvGetSalesSummary", New Object() {sConnStr, FromDt, ToDt, BRCOD}, Me.fvGetSalesSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSalesSummaryOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.fvGetSalesSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments wrap the raw reply together with its status.
                RaiseEvent fvGetSalesSummaryCompleted(Me, New fvGetSalesSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptSpAdj", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptSpAdj(ByVal sStr As String, ByVal Billno As String, ByVal Brcod As String) As System.Data.DataSet
            ' Sends three strings and returns a DataSet; no user or password is sent with them.
            Dim results() As Object = Me.Invoke("fvRptSpAdj", New Object() {sStr, Billno, Brcod})
            ' Index 0 holds the DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvRptSpAdjAsync(ByVal sStr As String, ByVal Billno As String, ByVal Brcod As String)
            ' Forwards with Nothing as userState.
            Me.fvRptSpAdjAsync(sStr, Billno, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvRptSpAdjAsync(ByVal sStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal userState As Object)
            ' The delegate is created once and then reused.
            If (Me.fvRptSpAdjOperationCompleted Is Nothing) Then
                Me.fvRptSpAdjOperationCompleted = AddressOf Me.OnfvRptSpAdjOperationCompleted
            End If
            ' The argument order is sStr, Billno, Brcod.
            Me.InvokeAsync("fvRptSpAdj", New Object() {sStr, Billno, Brcod}, Me.fvRptSpAdjOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptSpAdjOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.fvRptSpAdjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged.
                RaiseEvent fvRptSpAdjCompleted(Me, New fvRptSpAdjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetStkAdjReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetStkAdjReg(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' S is sent first and the two date strings follow it unchecked; Brcod goes last.
            Dim results() As Object = Me.Invoke("fvGetStkAdjReg", New Object() {S, Dtfr, Dtto, Brcod})
            ' The DataSet at index 0 is returned.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetStkAdjRegAsync(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            ' Short form with a Nothing userState.
            Me.fvGetStkAdjRegAsync(S, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetStkAdjRegAsync(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            ' One-time creation of the callback for this operation.
            If (Me.fvGetStkAdjRegOperationCompleted Is Nothing) Then
                Me.fvGetStkAdjRegOperationCompleted = AddressOf Me.OnfvGetStkAdjRegOperationCompleted
            End If
            ' The values keep the order S, Dtfr, Dtto, Brcod.
            Me.InvokeAsync("fvGetStkAdjReg", New Object() {S, Dtfr, Dtto, Brcod}, Me.fvGetStkAdjRegOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetStkAdjRegOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when no handler is attached.
            If (Not (Me.fvGetStkAdjRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the reply together with its error or cancellation status.
                RaiseEvent fvGetStkAdjRegCompleted(Me, New fvGetStkAdjRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSpAdjTemp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSpAdjTemp(ByVal s As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet) As System.Data.DataSet
            ' RsDet is ByRef, so its current value is sent as the third request value, and the
            ' reply array holds the return value at index 0 and the returned RsDet at index 1, the
            ' same order in which the ByRef parameters are declared.
            Dim results() As Object = Me.Invoke("fvGetSpAdjTemp", New Object() {s, DVn, RsDet})
            ' The caller's variable is overwritten with the DataSet the service sends back, so any
            ' DataSet passed in is replaced, or set to Nothing if the reply holds none.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The main DataSet is read only after RsDet has been updated; both come from the same
            ' reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
