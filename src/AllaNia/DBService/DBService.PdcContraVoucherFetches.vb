' Wraps a set of SOAP web-service operations that fetch voucher data as DataSets. Most operations
' have a blocking function plus two asynchronous overloads. The blocking form packs its arguments
' into an object array, passes it to the inherited Invoke, and unpacks the reply: element 0
' becomes the return value and, where RsDet is ByRef, element 1 replaces the caller's RsDet. The
' asynchronous form sends the same array through InvokeAsync, and a private handler turns the
' generic completion arguments into that operation's own event args and raises its Completed
' event. Each operation keeps its own lazily bound callback field, and every attribute shown uses
' wrapped document/literal SOAP in one shared namespace.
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
        ''' Convenience overload that passes Nothing as userState, so the Completed event hands back
        ''' no token to tell overlapping calls to this operation apart.
        ''' </summary>
        Public Overloads Sub fvGetMRctVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetMRctVouZENNOMEXAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back unchanged in the event arguments and is the only way
        ''' a subscriber can match a reply to this particular call.
        ''' </summary>
        Public Overloads Sub fvGetMRctVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' The callback is created on the first asynchronous call and reused after that, so
            ' every later call on this proxy instance shares one delegate instead of allocating a
            ' new one.
            If (Me.fvGetMRctVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetMRctVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetMRctVouZENNOMEXOperationCompleted
            End If
            ' InvokeAsync serializes the array against the parameters of the proxy method named by
            ' the first argument, so the four values must stay in this order: Pwd, DVn, RsDet,
            ' Comp.
            Me.InvokeAsync("fvGetMRctVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetMRctVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts this through the AsyncOperation it captured when the call started, so
        ''' in a UI application it normally runs on the thread that began the call.
        ''' </summary>
        Private Sub OnfvGetMRctVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' This is the hidden backing field that VB creates for the event, and it is Nothing
            ' while no handler is attached; in that case the reply, including any error, is
            ' dropped without being looked at.
            If (Not (Me.fvGetMRctVouZENNOMEXCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast matches
                ' what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same array the blocking call would unpack, and Error carries any
                ' fault instead of throwing it, so subscribers must check Error and Cancelled
                ' before they read the results.
                RaiseEvent fvGetMRctVouZENNOMEXCompleted(Me, New fvGetMRctVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPDCINVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPDCINVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Invoke blocks until the reply arrives. A SOAP fault or transport failure is thrown
            ' here as an exception, and in that case RsDet keeps its old value.
            Dim results() As Object = Me.Invoke("fvGetPDCINVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp})
            ' In the results array the return value comes first, followed by the ByRef parameters
            ' in declaration order; RsDet is the only ByRef parameter, so it sits at index 1.
            RsDet = CType(results(1),System.Data.DataSet)
            ' CType turns a Nothing element into Nothing, but it throws InvalidCastException if
            ' the element holds something other than a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Runs the same asynchronous call with no userState.
        ''' </summary>
        Public Overloads Sub fvGetPDCINVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetPDCINVouZENNOMEXAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        ''' <summary>
        ''' The pattern is the same as fvGetMRctVouZENNOMEXAsync. RsDet goes out ByVal and comes back
        ''' only through the completion event.
        ''' </summary>
        Public Overloads Sub fvGetPDCINVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' This operation has its own callback field, bound lazily, which keeps its completions
            ' separate from those of the other operations.
            If (Me.fvGetPDCINVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetPDCINVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetPDCINVouZENNOMEXOperationCompleted
            End If
            ' The RsDet sent here is serialized at once, so later changes the caller makes to it
            ' do not affect the request.
            Me.InvokeAsync("fvGetPDCINVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetPDCINVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the request finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnfvGetPDCINVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' No subscriber means no args object is built and the outcome is discarded.
            If (Not (Me.fvGetPDCINVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed on whole; the event args type decides which element
                ' each of its accessors reads.
                RaiseEvent fvGetPDCINVouZENNOMEXCompleted(Me, New fvGetPDCINVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fvGetPDCINVouZENNOMEX: a returned DataSet plus RsDet sent and replaced.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMPAYVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMPAYVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Invoke finds this method's SOAP attribute by name, so the action above and this name
            ' string must refer to the same method.
            Dim results() As Object = Me.Invoke("fvGetMPAYVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp})
            ' The deserialized DataSet is a different instance from the one sent, so other
            ' references the caller holds to the old RsDet do not see the service's changes.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The returned DataSet and the replaced RsDet come from the same reply, so both
            ' reflect one service call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Sends the request with Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetMPAYVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetMPAYVouZENNOMEXAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetMPAYVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Checked on every call, but it is only Nothing before the first asynchronous call on
            ' this instance.
            If (Me.fvGetMPAYVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetMPAYVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetMPAYVouZENNOMEXOperationCompleted
            End If
            ' Returns as soon as the request is queued, and the outcome arrives only through the
            ' Completed event.
            Me.InvokeAsync("fvGetMPAYVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetMPAYVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMPAYVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' The outcome is only reported when the event has at least one handler.
            If (Not (Me.fvGetMPAYVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and UserState are passed through unchanged from the base completion
                ' arguments.
                RaiseEvent fvGetMPAYVouZENNOMEXCompleted(Me, New fvGetMPAYVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fvGetPDCINVouZENNOMEX. Only the action and method name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPDCOUTVouZENNOMEX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPDCOUTVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Argument order in the array follows the parameter list: Pwd, DVn, RsDet, Comp.
            Dim results() As Object = Me.Invoke("fvGetPDCOUTVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp})
            ' Index 1 holds RsDet as the service returned it, which replaces whatever the caller
            ' passed in.
            RsDet = CType(results(1),System.Data.DataSet)
            ' The main result can be Nothing if the reply holds no value for it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Uses a null userState, which gives up per-call matching in the event.
        ''' </summary>
        Public Overloads Sub fvGetPDCOUTVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetPDCOUTVouZENNOMEXAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetPDCOUTVouZENNOMEXAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Binding happens lazily, once per proxy instance.
            If (Me.fvGetPDCOUTVouZENNOMEXOperationCompleted Is Nothing) Then
                Me.fvGetPDCOUTVouZENNOMEXOperationCompleted = AddressOf Me.OnfvGetPDCOUTVouZENNOMEXOperationCompleted
            End If
            ' RsDet travels ByVal here, so any copy the service returns comes back only inside the
            ' event arguments.
            Me.InvokeAsync("fvGetPDCOUTVouZENNOMEX", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetPDCOUTVouZENNOMEXOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPDCOUTVouZENNOMEXOperationCompleted(ByVal arg As Object)
            ' Without subscribers the reply is dropped.
            If (Not (Me.fvGetPDCOUTVouZENNOMEXCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data in this operation's own event args.
                RaiseEvent fvGetPDCOUTVouZENNOMEXCompleted(Me, New fvGetPDCOUTVouZENNOMEXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fvGetPDCINVouZENNOMEX. Keep the name in Invoke equal to the method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMPDCINVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMPDCINVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Unlike the names above, this action and method name have no suffix, and both must
            ' match exactly for Invoke to find the attribute.
            Dim results() As Object = Me.Invoke("fvGetMPDCINVou", New Object() {Pwd, DVn, RsDet, Comp})
            ' For example, results(0) is the main DataSet and results(1) is the updated RsDet.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing for userState.
        ''' </summary>
        Public Overloads Sub fvGetMPDCINVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetMPDCINVouAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetMPDCINVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' One lazily created callback per operation on each instance.
            If (Me.fvGetMPDCINVouOperationCompleted Is Nothing) Then
                Me.fvGetMPDCINVouOperationCompleted = AddressOf Me.OnfvGetMPDCINVouOperationCompleted
            End If
            ' Uses the same name string as the blocking call, so both paths send the same SOAP
            ' action.
            Me.InvokeAsync("fvGetMPDCINVou", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetMPDCINVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMPDCINVouOperationCompleted(ByVal arg As Object)
            ' An event with no handlers skips the args construction entirely.
            If (Not (Me.fvGetMPDCINVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetMPDCINVouCompleted(Me, New fvGetMPDCINVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fvGetPDCINVouZENNOMEX, with RsDet replaced by the service's copy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMJVCREDITVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMJVCREDITVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Blocks the calling thread for the whole network round trip.
            Dim results() As Object = Me.Invoke("fvGetMJVCREDITVou", New Object() {Pwd, DVn, RsDet, Comp})
            ' ByRef write-back, so the caller's variable now points to the deserialized DataSet.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetMJVCREDITVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetMJVCREDITVouAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetMJVCREDITVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' The callback is bound on first use only.
            If (Me.fvGetMJVCREDITVouOperationCompleted Is Nothing) Then
                Me.fvGetMJVCREDITVouOperationCompleted = AddressOf Me.OnfvGetMJVCREDITVouOperationCompleted
            End If
            ' Queues the request and returns immediately.
            Me.InvokeAsync("fvGetMJVCREDITVou", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetMJVCREDITVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMJVCREDITVouOperationCompleted(ByVal arg As Object)
            ' The reply is only raised when someone listens.
            If (Not (Me.fvGetMJVCREDITVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetMJVCREDITVouCompleted(Me, New fvGetMJVCREDITVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fvGetPDCINVouZENNOMEX, with RsDet replaced by the service's copy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetContraVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetContraVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' The request wrapper element is named after this method, and its children carry the
            ' parameter names in this order.
            Dim results() As Object = Me.Invoke("fvGetContraVou", New Object() {Pwd, DVn, RsDet, Comp})
            ' results(1) replaces the caller's RsDet.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload without a state token.
        ''' </summary>
        Public Overloads Sub fvGetContraVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetContraVouAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetContraVouAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' The delegate is set up on the first asynchronous call.
            If (Me.fvGetContraVouOperationCompleted Is Nothing) Then
                Me.fvGetContraVouOperationCompleted = AddressOf Me.OnfvGetContraVouOperationCompleted
            End If
            ' The array order must match the blocking method's parameter order.
            Me.InvokeAsync("fvGetContraVou", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetContraVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetContraVouOperationCompleted(ByVal arg As Object)
            ' Skips any work when the event has no subscribers.
            If (Not (Me.fvGetContraVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetContraVouCompleted(Me, New fvGetContraVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as fvGetPDCINVouZENNOMEX. fvGetBRVOUMDR below differs only in action and name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBRVOUMCR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBRVOUMCR(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Same request layout as the other four-parameter operations.
            Dim results() As Object = Me.Invoke("fvGetBRVOUMCR", New Object() {Pwd, DVn, RsDet, Comp})
            ' RsDet comes back at index 1 because it is the sole ByRef parameter.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload that uses Nothing for userState.
        ''' </summary>
        Public Overloads Sub fvGetBRVOUMCRAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetBRVOUMCRAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBRVOUMCRAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Lazily bound, per-instance callback.
            If (Me.fvGetBRVOUMCROperationCompleted Is Nothing) Then
                Me.fvGetBRVOUMCROperationCompleted = AddressOf Me.OnfvGetBRVOUMCROperationCompleted
            End If
            ' Any error appears in the event's Error, not as a thrown exception.
            Me.InvokeAsync("fvGetBRVOUMCR", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetBRVOUMCROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBRVOUMCROperationCompleted(ByVal arg As Object)
            ' With no handlers the result is discarded.
            If (Not (Me.fvGetBRVOUMCRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBRVOUMCRCompleted(Me, New fvGetBRVOUMCRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request and reply layout as fvGetBRVOUMCR, which its summary notes differs only in
        ''' action and name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBRVOUMDR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBRVOUMDR(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Blocking SOAP call with the four arguments in declaration order.
            Dim results() As Object = Me.Invoke("fvGetBRVOUMDR", New Object() {Pwd, DVn, RsDet, Comp})
            ' The caller's RsDet is overwritten by the reply's copy.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload with no userState.
        ''' </summary>
        Public Overloads Sub fvGetBRVOUMDRAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetBRVOUMDRAsync(Pwd, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBRVOUMDRAsync(ByVal Pwd As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' The callback field stays set after the first call.
            If (Me.fvGetBRVOUMDROperationCompleted Is Nothing) Then
                Me.fvGetBRVOUMDROperationCompleted = AddressOf Me.OnfvGetBRVOUMDROperationCompleted
            End If
            ' Returns at once, and completion comes through the event.
            Me.InvokeAsync("fvGetBRVOUMDR", New Object() {Pwd, DVn, RsDet, Comp}, Me.fvGetBRVOUMDROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBRVOUMDROperationCompleted(ByVal arg As Object)
            ' No listeners means no event args are built.
            If (Not (Me.fvGetBRVOUMDRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBRVOUMDRCompleted(Me, New fvGetBRVOUMDRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes sCons in the first position, and with wrapped literal SOAP the
        ''' parameter name becomes the element name, so the request carries sCons rather than Pwd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPuVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPuVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Array order is sCons, DVn, RsDet, Comp, matching the parameter list.
            Dim results() As Object = Me.Invoke("fvGetPuVou", New Object() {sCons, DVn, RsDet, Comp})
            ' results(1) is written back into the ByRef RsDet.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload that sends Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetPuVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetPuVouAsync(sCons, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetPuVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Lazy, per-instance binding of the completion callback.
            If (Me.fvGetPuVouOperationCompleted Is Nothing) Then
                Me.fvGetPuVouOperationCompleted = AddressOf Me.OnfvGetPuVouOperationCompleted
            End If
            ' Only the first array element's name differs from the Pwd-based operations.
            Me.InvokeAsync("fvGetPuVou", New Object() {sCons, DVn, RsDet, Comp}, Me.fvGetPuVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPuVouOperationCompleted(ByVal arg As Object)
            ' The reply is handled only when the event has handlers.
            If (Not (Me.fvGetPuVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPuVouCompleted(Me, New fvGetPuVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has no RsDet or Comp, so its request carries only two elements and its
        ''' reply carries only the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCLVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCLVou(ByVal sCons As String, ByVal DVn As Double) As System.Data.DataSet
            ' The array has two elements, and adding a parameter would require changing both this
            ' array and the asynchronous one.
            Dim results() As Object = Me.Invoke("fvGetCLVou", New Object() {sCons, DVn})
            ' With no ByRef parameter, results holds just index 0 and nothing is written back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Two-argument overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetCLVouAsync(ByVal sCons As String, ByVal DVn As Double)
            Me.fvGetCLVouAsync(sCons, DVn, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCLVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal userState As Object)
            ' The callback is created once and reused.
            If (Me.fvGetCLVouOperationCompleted Is Nothing) Then
                Me.fvGetCLVouOperationCompleted = AddressOf Me.OnfvGetCLVouOperationCompleted
            End If
            ' Same two-element array as the blocking call.
            Me.InvokeAsync("fvGetCLVou", New Object() {sCons, DVn}, Me.fvGetCLVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCLVouOperationCompleted(ByVal arg As Object)
            ' Skips the work when nothing is subscribed.
            If (Not (Me.fvGetCLVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results here holds only the returned DataSet, since the operation has no output
                ' parameters.
                RaiseEvent fvGetCLVouCompleted(Me, New fvGetCLVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same layout as fvGetPuVou, with sCons as the first element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPRVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Blocking call with sCons, DVn, RsDet and Comp in that order.
            Dim results() As Object = Me.Invoke("fvGetPRVou", New Object() {sCons, DVn, RsDet, Comp})
            ' Index 1 carries the service's RsDet back to the caller.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without a userState token.
        ''' </summary>
        Public Overloads Sub fvGetPRVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetPRVouAsync(sCons, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetPRVouAsync(ByVal sCons As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' Bound on the first asynchronous call only.
            If (Me.fvGetPRVouOperationCompleted Is Nothing) Then
                Me.fvGetPRVouOperationCompleted = AddressOf Me.OnfvGetPRVouOperationCompleted
            End If
            ' RsDet is sent ByVal, and the service's copy is available only through the event.
            Me.InvokeAsync("fvGetPRVou", New Object() {sCons, DVn, RsDet, Comp}, Me.fvGetPRVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPRVouOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is discarded.
            If (Not (Me.fvGetPRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPRVouCompleted(Me, New fvGetPRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first parameter is named X, so the request element carries that name too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetODRVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetODRVou(ByVal X As String, ByVal DVn As Double, ByRef RsDet As System.Data.DataSet, ByVal Comp As String) As System.Data.DataSet
            ' Array order is X, DVn, RsDet, Comp.
            Dim results() As Object = Me.Invoke("fvGetODRVou", New Object() {X, DVn, RsDet, Comp})
            ' The ByRef RsDet is replaced from index 1 of the reply.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub fvGetODRVouAsync(ByVal X As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String)
            Me.fvGetODRVouAsync(X, DVn, RsDet, Comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetODRVouAsync(ByVal X As String, ByVal DVn As Double, ByVal RsDet As System.Data.DataSet, ByVal Comp As String, ByVal userState As Object)
            ' One lazily created callback per instance for this operation.
            If (Me.fvGetODRVouOperationCompleted Is Nothing) Then
                Me.fvGetODRVouOperationCompleted = AddressOf Me.OnfvGetODRVouOperationCompleted
            End If
            ' The call is queued, and the result or error arrives later through the Completed
            ' event.
            Me.InvokeAsync("fvGetODRVou", New Object() {X, DVn, RsDet, Comp}, Me.fvGetODRVouOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetODRVouOperationCompleted(ByVal arg As Object)
            ' Only raised when the event has subscribers.
            If (Not (Me.fvGetODRVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancel flag and userState to the operation-specific
                ' event args.
                RaiseEvent fvGetODRVouCompleted(Me, New fvGetODRVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
