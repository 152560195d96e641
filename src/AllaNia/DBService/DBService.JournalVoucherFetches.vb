' Exposes remote web-service operations as local calls on the DBService SOAP client, and each
' operation appears in three forms: a blocking function, two Async overloads that return at once,
' and a private completion handler that turns the finished call into an event. The blocking form
' passes the operation name and an object array of arguments to the base Invoke. Invoke sends a
' document/literal wrapped SOAP message and returns the decoded response values as an array, with
' the return value in slot 0 and any ByRef parameters in the slots after it. The Async forms share
' one completion delegate per operation, created on first use and kept in a class field. An Async
' caller gets its result only through the matching Completed event, so a handler must be attached
' before the call finishes or the result is lost.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAppTable", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAppTable(ByVal C As String, ByVal DVn As Double) As System.Data.DataSet
            ' The array order must match this method's parameter order, because the wrapped SOAP
            ' body takes its element names from the signature and its values from the array by
            ' position. Swapping two entries here would send each value under the other's name.
            Dim results() As Object = Me.Invoke("fvGetAppTable", New Object() {C, DVn})
            ' Slot 0 holds the deserialized return value. If the response carries no DataSet, the
            ' slot is Nothing and CType passes Nothing straight back, so callers must be ready to
            ' receive Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetAppTableAsync(ByVal C As String, ByVal DVn As Double)
            ' A userState of Nothing gives the caller no way to tell overlapping fvGetAppTable
            ' completions apart, since every event then reports the same UserState.
            Me.fvGetAppTableAsync(C, DVn, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetAppTableAsync(ByVal C As String, ByVal DVn As Double, ByVal userState As Object)
            ' The delegate is created only on the first Async call and then reused from the field,
            ' so every later call of this operation shares one handler instance.
            If (Me.fvGetAppTableOperationCompleted Is Nothing) Then
                Me.fvGetAppTableOperationCompleted = AddressOf Me.OnfvGetAppTableOperationCompleted
            End If
            ' This call returns before the server answers. The outcome, including a remote error
            ' or a cancellation, reaches OnfvGetAppTableOperationCompleted rather than this
            ' method's caller.
            Me.InvokeAsync("fvGetAppTable", New Object() {C, DVn}, Me.fvGetAppTableOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished fvGetAppTable Async call, whether that call succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnfvGetAppTableOperationCompleted(ByVal arg As Object)
            ' fvGetAppTableCompletedEvent is the hidden backing delegate of the event and is
            ' Nothing while no handler is attached. In that case the finished result is dropped
            ' and no event args are built.
            If (Not (Me.fvGetAppTableCompletedEvent) Is Nothing) Then
                ' The base class always passes its own InvokeCompletedEventArgs here as a plain
                ' Object, so the cast recovers the response array, the error, the cancel flag and
                ' the caller's state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are copied into the typed args for this operation, so a handler
                ' reads the DataSet from there and should check Error and Cancelled first.
                RaiseEvent fvGetAppTableCompleted(Me, New fvGetAppTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAppProduction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAppProduction(ByVal C As String, ByVal DVn As Double) As System.Data.DataSet
            ' This call has the same argument shape as fvGetAppTable, a string followed by a
            ' Double, and only the operation name sent to the server differs.
            Dim results() As Object = Me.Invoke("fvGetAppProduction", New Object() {C, DVn})
            ' As with every DataSet-returning call in this class, a missing result arrives as
            ' Nothing and is not turned into an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetAppProductionAsync(ByVal C As String, ByVal DVn As Double)
            ' This overload forwards with a userState of Nothing, so events from two concurrent
            ' fvGetAppProduction calls carry no distinguishing state.
            Me.fvGetAppProductionAsync(C, DVn, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetAppProductionAsync(ByVal C As String, ByVal DVn As Double, ByVal userState As Object)
            ' The check and the assignment are not synchronized, so two threads starting the first
            ' call together may each build a delegate. Either delegate points at the same handler,
            ' so the result is unchanged.
            If (Me.fvGetAppProductionOperationCompleted Is Nothing) Then
                Me.fvGetAppProductionOperationCompleted = AddressOf Me.OnfvGetAppProductionOperationCompleted
            End If
            ' The argument array mirrors the blocking form exactly, so both forms send the same
            ' SOAP body for the same inputs.
            Me.InvokeAsync("fvGetAppProduction", New Object() {C, DVn}, Me.fvGetAppProductionOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetAppProductionOperationCompleted(ByVal arg As Object)
            ' Without an attached handler the completion is silently ignored, which means an Async
            ' call made before subscribing to fvGetAppProductionCompleted yields nothing
            ' observable.
            If (Not (Me.fvGetAppProductionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with Me as sender, so one handler subscribed to several
                ' clients can tell which client finished.
                RaiseEvent fvGetAppProductionCompleted(Me, New fvGetAppProductionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GETJOBPENDINGCONVERT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GETJOBPENDINGCONVERT(ByVal PWD As String) As System.Data.DataSet
            ' This operation takes a single string argument, so the request array has exactly one
            ' element and the response's slot 0 is the only value read.
            Dim results() As Object = Me.Invoke("GETJOBPENDINGCONVERT", New Object() {PWD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GETJOBPENDINGCONVERTAsync(ByVal PWD As String)
            ' This overload forwards to the full overload with Nothing as the state object.
            Me.GETJOBPENDINGCONVERTAsync(PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GETJOBPENDINGCONVERTAsync(ByVal PWD As String, ByVal userState As Object)
            ' The delegate is built on first use and reused afterwards, matching the pattern of
            ' every other operation in the class.
            If (Me.GETJOBPENDINGCONVERTOperationCompleted Is Nothing) Then
                Me.GETJOBPENDINGCONVERTOperationCompleted = AddressOf Me.OnGETJOBPENDINGCONVERTOperationCompleted
            End If
            ' Results of this background request appear only in GETJOBPENDINGCONVERTCompleted.
            ' Nothing is returned here.
            Me.InvokeAsync("GETJOBPENDINGCONVERT", New Object() {PWD}, Me.GETJOBPENDINGCONVERTOperationCompleted, userState)
        End Sub
        
        Private Sub OnGETJOBPENDINGCONVERTOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the response is discarded after the call completes.
            If (Not (Me.GETJOBPENDINGCONVERTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass unchanged into the
                ' operation-specific args type.
                RaiseEvent GETJOBPENDINGCONVERTCompleted(Me, New GETJOBPENDINGCONVERTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GETJOBPENDINGIMPORTDETAIL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GETJOBPENDINGIMPORTDETAIL(ByVal PWD As String) As System.Data.DataSet
            ' The request has the same one-string shape as GETJOBPENDINGCONVERT but names a
            ' different remote operation, so the two results must not be confused.
            Dim results() As Object = Me.Invoke("GETJOBPENDINGIMPORTDETAIL", New Object() {PWD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GETJOBPENDINGIMPORTDETAILAsync(ByVal PWD As String)
            ' The state object forwarded here is Nothing.
            Me.GETJOBPENDINGIMPORTDETAILAsync(PWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GETJOBPENDINGIMPORTDETAILAsync(ByVal PWD As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept for later calls of this
            ' operation.
            If (Me.GETJOBPENDINGIMPORTDETAILOperationCompleted Is Nothing) Then
                Me.GETJOBPENDINGIMPORTDETAILOperationCompleted = AddressOf Me.OnGETJOBPENDINGIMPORTDETAILOperationCompleted
            End If
            ' The call runs in the background. Its DataSet is available only through
            ' GETJOBPENDINGIMPORTDETAILCompleted.
            Me.InvokeAsync("GETJOBPENDINGIMPORTDETAIL", New Object() {PWD}, Me.GETJOBPENDINGIMPORTDETAILOperationCompleted, userState)
        End Sub
        
        Private Sub OnGETJOBPENDINGIMPORTDETAILOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when no handler is subscribed.
            If (Not (Me.GETJOBPENDINGIMPORTDETAILCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw response array, so the handler's result comes from
                ' the same slot 0 that the blocking form reads.
                RaiseEvent GETJOBPENDINGIMPORTDETAILCompleted(Me, New GETJOBPENDINGIMPORTDETAILCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCONPRICE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCONPRICE(ByVal C As String, ByVal CODE As String, ByVal WUSR As String, ByVal WPWD As String) As System.Data.DataSet
            ' The four strings are sent in this order. WUSR and WPWD travel in the SOAP body next
            ' to the other arguments rather than in any header set by this method.
            Dim results() As Object = Me.Invoke("fvGetCONPRICE", New Object() {C, CODE, WUSR, WPWD})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCONPRICEAsync(ByVal C As String, ByVal CODE As String, ByVal WUSR As String, ByVal WPWD As String)
            ' This overload forwards with a userState of Nothing.
            Me.fvGetCONPRICEAsync(C, CODE, WUSR, WPWD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCONPRICEAsync(ByVal C As String, ByVal CODE As String, ByVal WUSR As String, ByVal WPWD As String, ByVal userState As Object)
            ' The shared delegate is created lazily and is reused by every later fvGetCONPRICE
            ' Async call.
            If (Me.fvGetCONPRICEOperationCompleted Is Nothing) Then
                Me.fvGetCONPRICEOperationCompleted = AddressOf Me.OnfvGetCONPRICEOperationCompleted
            End If
            ' The argument order here must stay identical to the blocking form's array, or the two
            ' forms would send different bodies for the same call.
            Me.InvokeAsync("fvGetCONPRICE", New Object() {C, CODE, WUSR, WPWD}, Me.fvGetCONPRICEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCONPRICEOperationCompleted(ByVal arg As Object)
            ' No handler attached means the priced result is thrown away.
            If (Not (Me.fvGetCONPRICECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw results wrapped in the typed args for this
                ' operation.
                RaiseEvent fvGetCONPRICECompleted(Me, New fvGetCONPRICECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOCRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOCRVou(ByVal X As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' RsDet is sent in position 3 as an in/out value and comes back as a separate response
            ' value. For example, a response decoded as {header DataSet, detail DataSet} yields
            ' the first as the return value and the second as the new RsDet.
            Dim results() As Object = Me.Invoke("fvGetOCRVou", New Object() {X, DVn, RsDet, Comp})
            ' The return value takes slot 0, so the only ByRef parameter lands in slot 1. The
            ' caller's RsDet variable is overwritten even when the server returns Nothing for it.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The return value is read after RsDet is assigned. Because both come from the same
            ' array, the order of these two lines does not matter.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOCRVouAsync(ByVal X As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            ' In the Async forms RsDet is ByVal, so the caller's variable is never updated, and
            ' the returned second DataSet is reachable only through the completed event args.
            Me.fvGetOCRVouAsync(X, DVn, RsDet, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOCRVouAsync(ByVal X As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' The delegate is created lazily and shared across calls, as for the other operations.
            If (Me.fvGetOCRVouOperationCompleted Is Nothing) Then
                Me.fvGetOCRVouOperationCompleted = AddressOf Me.OnfvGetOCRVouOperationCompleted
            End If
            ' RsDet is still sent in position 3 so the request body matches the blocking form.
            Me.InvokeAsync("fvGetOCRVou", New Object() {X, DVn, RsDet, Comp}, Me.fvGetOCRVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetOCRVouOperationCompleted(ByVal arg As Object)
            ' Both response DataSets are lost if no handler is attached when the call ends.
            If (Not (Me.fvGetOCRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results carries both values, the main DataSet at index 0 and the
                ' returned RsDet at index 1, into the typed args.
                RaiseEvent fvGetOCRVouCompleted(Me, New fvGetOCRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOpVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOpVou(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String) As System.Data.DataSet
            ' The request carries three values, a string, a Double and a string, and reads only
            ' the return value.
            Dim results() As Object = Me.Invoke("fvGetOpVou", New Object() {sCons, DVn, Comp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOpVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String)
            ' The state object forwarded here is Nothing.
            Me.fvGetOpVouAsync(sCons, DVn, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOpVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String, ByVal userState As Object)
            ' The delegate is built once and kept in the field.
            If (Me.fvGetOpVouOperationCompleted Is Nothing) Then
                Me.fvGetOpVouOperationCompleted = AddressOf Me.OnfvGetOpVouOperationCompleted
            End If
            ' Returns immediately. The result arrives through fvGetOpVouCompleted.
            Me.InvokeAsync("fvGetOpVou", New Object() {sCons, DVn, Comp}, Me.fvGetOpVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetOpVouOperationCompleted(ByVal arg As Object)
            ' Nothing is raised while the event has no subscriber.
            If (Not (Me.fvGetOpVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the response array, the error, the cancel flag and the
                ' caller's state.
                RaiseEvent fvGetOpVouCompleted(Me, New fvGetOpVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetJV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetJV(ByVal s As String, ByVal DVn As Double, ByVal Comp As String) As System.Data.DataSet
            ' This method shares fvGetOpVou's argument shape, and only the remote operation name
            ' differs.
            Dim results() As Object = Me.Invoke("fvGetJV", New Object() {s, DVn, Comp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetJVAsync(ByVal s As String, ByVal DVn As Double, ByVal Comp As String)
            ' This overload forwards with a userState of Nothing.
            Me.fvGetJVAsync(s, DVn, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetJVAsync(ByVal s As String, ByVal DVn As Double, ByVal Comp As String, ByVal userState As Object)
            ' The completion delegate is created lazily on first use.
            If (Me.fvGetJVOperationCompleted Is Nothing) Then
                Me.fvGetJVOperationCompleted = AddressOf Me.OnfvGetJVOperationCompleted
            End If
            ' The outcome of this call is delivered through fvGetJVCompleted.
            Me.InvokeAsync("fvGetJV", New Object() {s, DVn, Comp}, Me.fvGetJVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetJVOperationCompleted(ByVal arg As Object)
            ' The result is dropped if no handler is attached.
            If (Not (Me.fvGetJVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the unchanged completion data.
                RaiseEvent fvGetJVCompleted(Me, New fvGetJVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMJV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMJV(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String, ByRef Rs As System.Data.DataSet, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Rs sits in position 3 of six arguments but is the only ByRef one, so the response
            ' still holds just two values. Its returned copy is therefore in slot 1, not slot 3.
            Dim results() As Object = Me.Invoke("fvGetMJV", New Object() {sCons, DVn, Comp, Rs, Wusr, Wpwd})
            ' The caller's Rs is replaced by the server's value, so the DataSet reference passed
            ' in is no longer held by the caller after the call.
            Rs = CType(results(1),System.Data.DataSet)
            ' Slot 0 always holds the operation's own return value, independent of where Rs sits
            ' in the parameter list.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMJVAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String, ByVal Rs As System.Data.DataSet, ByVal Wusr As String, ByVal Wpwd As String)
            ' As with fvGetOCRVouAsync, Rs is ByVal here, so its returned copy appears only in the
            ' event args.
            Me.fvGetMJVAsync(sCons, DVn, Comp, Rs, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMJVAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String, ByVal Rs As System.Data.DataSet, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The delegate is created lazily and shared.
            If (Me.fvGetMJVOperationCompleted Is Nothing) Then
                Me.fvGetMJVOperationCompleted = AddressOf Me.OnfvGetMJVOperationCompleted
            End If
            ' The argument order must stay aligned with the blocking form so that both send the
            ' same six-element body.
            Me.InvokeAsync("fvGetMJV", New Object() {sCons, DVn, Comp, Rs, Wusr, Wpwd}, Me.fvGetMJVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMJVOperationCompleted(ByVal arg As Object)
            ' Both returned DataSets are discarded when no handler is attached.
            If (Not (Me.fvGetMJVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 holds the main DataSet and index 1 holds the returned Rs, in the
                ' same layout as the blocking call.
                RaiseEvent fvGetMJVCompleted(Me, New fvGetMJVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBrsentry", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBrsentry(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal Cod As String, ByVal Opt As Integer, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' dtf and dtt are sent as strings, not dates, so their format is whatever the caller
            ' builds. Opt is the only Integer, and it is sent in position 6.
            Dim results() As Object = Me.Invoke("fvGetBrsentry", New Object() {sCons, dtf, dtt, Brcod, Cod, Opt, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBrsentryAsync(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal Cod As String, ByVal Opt As Integer, ByVal Wusr As String, ByVal Wpwd As String)
            ' This overload forwards all eight values plus a userState of Nothing.
            Me.fvGetBrsentryAsync(sCons, dtf, dtt, Brcod, Cod, Opt, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBrsentryAsync(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal Cod As String, ByVal Opt As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' The completion delegate is built on first use and reused afterwards.
            If (Me.fvGetBrsentryOperationCompleted Is Nothing) Then
                Me.fvGetBrsentryOperationCompleted = AddressOf Me.OnfvGetBrsentryOperationCompleted
            End If
            ' The eight-element array must keep the blocking form's order.
            Me.InvokeAsync("fvGetBrsentry", New Object() {sCons, dtf, dtt, Brcod, Cod, Opt, Wusr, Wpwd}, Me.fvGetBrsentryOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBrsentryOperationCompleted(ByVal arg As Object)
            ' The completion is ignored when fvGetBrsentryCompleted has no subscriber.
            If (Not (Me.fvGetBrsentryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler reads the DataSet from the typed args that wrap these four values.
                RaiseEvent fvGetBrsentryCompleted(Me, New fvGetBrsentryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSRV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSRV(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String) As System.Data.DataSet
            ' This call follows the same three-argument pattern as fvGetJV and fvGetOpVou.
            Dim results() As Object = Me.Invoke("fvGetSRV", New Object() {sCons, DVn, Comp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSRVAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String)
            ' The state object forwarded here is Nothing.
            Me.fvGetSRVAsync(sCons, DVn, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSRVAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String, ByVal userState As Object)
            ' The delegate is created once and then reused.
            If (Me.fvGetSRVOperationCompleted Is Nothing) Then
                Me.fvGetSRVOperationCompleted = AddressOf Me.OnfvGetSRVOperationCompleted
            End If
            ' The result arrives only through fvGetSRVCompleted.
            Me.InvokeAsync("fvGetSRV", New Object() {sCons, DVn, Comp}, Me.fvGetSRVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSRVOperationCompleted(ByVal arg As Object)
            ' There is no event and no result when nothing is subscribed.
            If (Not (Me.fvGetSRVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the raw completion data to the handler.
                RaiseEvent fvGetSRVCompleted(Me, New fvGetSRVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetReVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetReVou(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String) As System.Data.DataSet
            ' This call uses the same argument shape as fvGetSRV under a different operation name.
            Dim results() As Object = Me.Invoke("fvGetReVou", New Object() {sCons, DVn, Comp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetReVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String)
            ' This overload forwards with a userState of Nothing.
            Me.fvGetReVouAsync(sCons, DVn, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetReVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String, ByVal userState As Object)
            ' The completion delegate is created lazily.
            If (Me.fvGetReVouOperationCompleted Is Nothing) Then
                Me.fvGetReVouOperationCompleted = AddressOf Me.OnfvGetReVouOperationCompleted
            End If
            ' The outcome of this call is delivered through fvGetReVouCompleted.
            Me.InvokeAsync("fvGetReVou", New Object() {sCons, DVn, Comp}, Me.fvGetReVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetReVouOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.fvGetReVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the completion data unchanged.
                RaiseEvent fvGetReVouCompleted(Me, New fvGetReVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSV(ByVal S As String, ByVal DVn As Double, ByVal Comp As String) As System.Data.DataSet
            ' The request carries three values and returns a single DataSet from slot 0.
            Dim results() As Object = Me.Invoke("fvGetSV", New Object() {S, DVn, Comp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSVAsync(ByVal S As String, ByVal DVn As Double, ByVal Comp As String)
            ' The state object forwarded here is Nothing.
            Me.fvGetSVAsync(S, DVn, Comp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSVAsync(ByVal S As String, ByVal DVn As Double, ByVal Comp As String, ByVal userState As Object)
            ' The delegate is built once and reused.
            If (Me.fvGetSVOperationCompleted Is Nothing) Then
                Me.fvGetSVOperationCompleted = AddressOf Me.OnfvGetSVOperationCompleted
            End If
            ' The result is available only through fvGetSVCompleted.
            Me.InvokeAsync("fvGetSV", New Object() {S, DVn, Comp}, Me.fvGetSVOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSVOperationCompleted(ByVal arg As Object)
            ' Completion is ignored without a subscriber.
            If (Not (Me.fvGetSVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry Results, Error, Cancelled and UserState to the handler.
                RaiseEvent fvGetSVCompleted(Me, New fvGetSVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbUPD_EntrySet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbUPD_EntrySet(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
            ' This is the only operation here that returns a Boolean instead of a DataSet, so
            ' callers get a success flag rather than rows.
            Dim results() As Object = Me.Invoke("fbUPD_EntrySet", New Object() {Ts, sCons, Wusr, Wpwd})
            ' Under Option Strict Off, CType converts the deserialized value in slot 0 to Boolean.
            ' If that slot were Nothing, the conversion would give False rather than throw.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbUPD_EntrySetAsync(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' This overload forwards with a userState of Nothing, like the other operations.
            Me.fbUPD_EntrySetAsync(Ts, sCons, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbUPD_EntrySetAsync(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' OnfbUPD_EntrySetOperationCompleted is bound lazily, in the same way as every other
            ' operation's handler.
            If (Me.fbUPD_EntrySetOperationCompleted Is Nothing) Then
                Me.fbUPD_EntrySetOperationCompleted = AddressOf Me.OnfbUPD_EntrySetOperationCompleted
            End If
            ' The Boolean result of this background call reaches callers only through the
            ' completion path, never as a return value here.
            Me.InvokeAsync("fbUPD_EntrySet", New Object() {Ts, sCons, Wusr, Wpwd}, Me.fbUPD_EntrySetOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
