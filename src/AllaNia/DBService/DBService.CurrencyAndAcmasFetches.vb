' Adds blocking and event-based asynchronous SOAP calls to the DBService client for a set of
' remote operations that return strings, a Boolean or DataSets. Every operation follows one chain:
' a blocking function packs its arguments into an object array for Invoke and casts element zero
' of the reply; a short Async overload forwards with a Nothing user state; the full Async overload
' lazily stores a completion delegate and calls InvokeAsync; and a private handler unpacks
' InvokeCompletedEventArgs and raises the matching Completed event. Each operation's delegate
' field and event belong to the client instance and are shared by all calls made through it.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMasUserX", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMasUserX(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String) As String
            ' Invoke writes the array as the wrapped request body in array order, so element order
            ' must match the declared parameter order. The name string is used to find this
            ' method's SOAP metadata, so it must stay equal to the method name. The call blocks
            ' until the reply arrives, and a server fault is thrown as a SoapException.
            Dim results() As Object = Me.Invoke("fvGetMasUserX", New Object() {sConnStr, sName, sPwd})
            ' The operation's return value is at index zero of the results array; with a String
            ' target, a missing value comes back as Nothing rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetMasUserXAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String)
            ' The completion handler receives Nothing as UserState, so it cannot tell this call
            ' from other pending ones.
            Me.fvGetMasUserXAsync(sConnStr, sName, sPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetMasUserXAsync(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String, ByVal userState As Object)
            ' The delegate is created on first use and kept in a field, so later calls reuse one
            ' instance instead of creating one per call.
            If (Me.fvGetMasUserXOperationCompleted Is Nothing) Then
                Me.fvGetMasUserXOperationCompleted = AddressOf Me.OnfvGetMasUserXOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, a fault or a cancellation arrives, the
            ' stored delegate is posted through the synchronization context captured at this call,
            ' which is the UI thread in a Windows Forms application.
            Me.InvokeAsync("fvGetMasUserX", New Object() {sConnStr, sName, sPwd}, Me.fvGetMasUserXOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each asynchronous fvGetMasUserX call, after the remote work has ended.
        ''' </summary>
        Private Sub OnfvGetMasUserXOperationCompleted(ByVal arg As Object)
            ' fvGetMasUserXCompletedEvent is the backing field Visual Basic generates for the
            ' event. When no handler is attached, the result and any error are dropped without
            ' notice.
            If (Not (Me.fvGetMasUserXCompletedEvent) Is Nothing) Then
                ' The argument is typed as Object because the callback is a SendOrPostCallback;
                ' InvokeAsync supplies an InvokeCompletedEventArgs here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded without being acted on, so subscribers must
                ' check them before they use the results.
                RaiseEvent fvGetMasUserXCompleted(Me, New fvGetMasUserXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdReceipt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdReceipt(ByVal Dt As String, ByVal Brcod As String, ByVal Cab As String, ByVal Det As String, ByVal sCons As String) As String
            ' The five strings go out in the order Dt, Brcod, Cab, Det, sCons. The proxy sends
            ' them as given, so any formatting of dates or detail text has to happen before this
            ' call.
            Dim results() As Object = Me.Invoke("fsUpdReceipt", New Object() {Dt, Brcod, Cab, Det, sCons})
            ' The service's string reply is returned unchanged; this method does not interpret it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdReceiptAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Cab As String, ByVal Det As String, ByVal sCons As String)
            ' Use this overload when completions do not need to be matched to the calls that
            ' started them.
            Me.fsUpdReceiptAsync(Dt, Brcod, Cab, Det, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdReceiptAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Cab As String, ByVal Det As String, ByVal sCons As String, ByVal userState As Object)
            ' The field belongs to the instance, so every fsUpdReceipt call on this client shares
            ' one completion delegate.
            If (Me.fsUpdReceiptOperationCompleted Is Nothing) Then
                Me.fsUpdReceiptOperationCompleted = AddressOf Me.OnfsUpdReceiptOperationCompleted
            End If
            ' No call waits for another, so several fsUpdReceipt requests can be in flight at once
            ' and their Completed events can arrive in any order. A distinct userState per call is
            ' how a subscriber matches each event to its request.
            Me.InvokeAsync("fsUpdReceipt", New Object() {Dt, Brcod, Cab, Det, sCons}, Me.fsUpdReceiptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the library callback to the public fsUpdReceiptCompleted event.
        ''' </summary>
        Private Sub OnfsUpdReceiptOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed receipt update goes unreported.
            If (Not (Me.fsUpdReceiptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds the raw object array; the event args wrap it together with
                ' the error and cancellation flags.
                RaiseEvent fsUpdReceiptCompleted(Me, New fsUpdReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsUpdJv", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsUpdJv(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String) As String
            ' Takes the same arguments as fsUpdReceipt except Cab. The four values fill the
            ' wrapped request in this order.
            Dim results() As Object = Me.Invoke("fsUpdJv", New Object() {Dt, Brcod, Det, sCons})
            ' Returns the string reply as is; a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsUpdJvAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String)
            ' Forwards with a Nothing user state.
            Me.fsUpdJvAsync(Dt, Brcod, Det, sCons, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsUpdJvAsync(ByVal Dt As String, ByVal Brcod As String, ByVal Det As String, ByVal sCons As String, ByVal userState As Object)
            ' Creates the completion delegate once per instance.
            If (Me.fsUpdJvOperationCompleted Is Nothing) Then
                Me.fsUpdJvOperationCompleted = AddressOf Me.OnfsUpdJvOperationCompleted
            End If
            ' Starts the request without blocking; the outcome arrives only through
            ' fsUpdJvCompleted.
            Me.InvokeAsync("fsUpdJv", New Object() {Dt, Brcod, Det, sCons}, Me.fsUpdJvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called on the captured context when the fsUpdJv request finishes, fails or is cancelled.
        ''' </summary>
        Private Sub OnfsUpdJvOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached.
            If (Not (Me.fsUpdJvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw outcome fields to subscribers unchanged.
                RaiseEvent fsUpdJvCompleted(Me, New fsUpdJvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAcmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAcmas(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' The reply is deserialized into a DataSet whose tables and columns are defined by the
            ' service's response, not by this client.
            Dim results() As Object = Me.Invoke("fvGetAcmas", New Object() {sConnStr, sCode})
            ' CType on a Nothing reply yields Nothing, so a caller that reads Tables on an empty
            ' reply gets a NullReferenceException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetAcmasAsync(ByVal sConnStr As String, ByVal sCode As String)
            ' Forwards with a Nothing user state.
            Me.fvGetAcmasAsync(sConnStr, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetAcmasAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate for all fvGetAcmas calls on this instance.
            If (Me.fvGetAcmasOperationCompleted Is Nothing) Then
                Me.fvGetAcmasOperationCompleted = AddressOf Me.OnfvGetAcmasOperationCompleted
            End If
            ' Two arguments in the order sConnStr, sCode; the DataSet arrives later through
            ' fvGetAcmasCompleted.
            Me.InvokeAsync("fvGetAcmas", New Object() {sConnStr, sCode}, Me.fvGetAcmasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after each asynchronous fvGetAcmas call completes.
        ''' </summary>
        Private Sub OnfvGetAcmasOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached; the DataSet is then discarded.
            If (Not (Me.fvGetAcmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet sits at index zero of Results, as it does in the blocking version.
                RaiseEvent fvGetAcmasCompleted(Me, New fvGetAcmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetJOBMAS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetJOBMAS(ByVal sC As String, ByVal sCode As String, ByVal Brcod As String) As System.Data.DataSet
            ' Brcod is the third argument here but the second in fsUpdReceipt, so keep each
            ' method's own order when you edit calls.
            Dim results() As Object = Me.Invoke("fvGetJOBMAS", New Object() {sC, sCode, Brcod})
            ' Casts the first result to DataSet; a Nothing reply passes through as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetJOBMASAsync(ByVal sC As String, ByVal sCode As String, ByVal Brcod As String)
            ' Forwards with a Nothing user state.
            Me.fvGetJOBMASAsync(sC, sCode, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetJOBMASAsync(ByVal sC As String, ByVal sCode As String, ByVal Brcod As String, ByVal userState As Object)
            ' One delegate is stored per instance for this operation.
            If (Me.fvGetJOBMASOperationCompleted Is Nothing) Then
                Me.fvGetJOBMASOperationCompleted = AddressOf Me.OnfvGetJOBMASOperationCompleted
            End If
            ' Sends sC, sCode and Brcod without waiting for the reply.
            Me.InvokeAsync("fvGetJOBMAS", New Object() {sC, sCode, Brcod}, Me.fvGetJOBMASOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the library completion into fvGetJOBMASCompleted.
        ''' </summary>
        Private Sub OnfvGetJOBMASOperationCompleted(ByVal arg As Object)
            ' With no handler attached, nothing is raised.
            If (Not (Me.fvGetJOBMASCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive Error and Cancelled exactly as the library reported them.
                RaiseEvent fvGetJOBMASCompleted(Me, New fvGetJOBMASCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAcMOBILE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAcMOBILE(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' Has the same signature as fvGetAcmas but invokes a different remote operation, so
            ' the two differ only in the name string and metadata lookup.
            Dim results() As Object = Me.Invoke("fvGetAcMOBILE", New Object() {sConnStr, sCode})
            ' Returns the deserialized DataSet, or Nothing if the reply carried no value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetAcMOBILEAsync(ByVal sConnStr As String, ByVal sCode As String)
            ' Forwards with a Nothing user state.
            Me.fvGetAcMOBILEAsync(sConnStr, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetAcMOBILEAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' Creates the delegate on first asynchronous use.
            If (Me.fvGetAcMOBILEOperationCompleted Is Nothing) Then
                Me.fvGetAcMOBILEOperationCompleted = AddressOf Me.OnfvGetAcMOBILEOperationCompleted
            End If
            ' Queues the request and returns immediately.
            Me.InvokeAsync("fvGetAcMOBILE", New Object() {sConnStr, sCode}, Me.fvGetAcMOBILEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for fvGetAcMOBILE.
        ''' </summary>
        Private Sub OnfvGetAcMOBILEOperationCompleted(ByVal arg As Object)
            ' Exits quietly when there is no subscriber.
            If (Not (Me.fvGetAcMOBILECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards all four outcome fields.
                RaiseEvent fvGetAcMOBILECompleted(Me, New fvGetAcMOBILECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetGRNHEAD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetGRNHEAD(ByVal sc As String, ByVal DVn As String, ByVal Brcod As String) As System.Data.DataSet
            ' The three strings are sent as sc, DVn, Brcod; renaming a parameter changes the
            ' element name in the wrapped request, which the service would then not recognize.
            Dim results() As Object = Me.Invoke("fvGetGRNHEAD", New Object() {sc, DVn, Brcod})
            ' Casts index zero to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetGRNHEADAsync(ByVal sc As String, ByVal DVn As String, ByVal Brcod As String)
            ' Forwards with a Nothing user state.
            Me.fvGetGRNHEADAsync(sc, DVn, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetGRNHEADAsync(ByVal sc As String, ByVal DVn As String, ByVal Brcod As String, ByVal userState As Object)
            ' The delegate is shared by all fvGetGRNHEAD calls on this instance.
            If (Me.fvGetGRNHEADOperationCompleted Is Nothing) Then
                Me.fvGetGRNHEADOperationCompleted = AddressOf Me.OnfvGetGRNHEADOperationCompleted
            End If
            ' Starts the request asynchronously.
            Me.InvokeAsync("fvGetGRNHEAD", New Object() {sc, DVn, Brcod}, Me.fvGetGRNHEADOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context when the request ends.
        ''' </summary>
        Private Sub OnfvGetGRNHEADOperationCompleted(ByVal arg As Object)
            ' Skips the event when no one listens.
            If (Not (Me.fvGetGRNHEADCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fvGetGRNHEADCompleted subscribers.
                RaiseEvent fvGetGRNHEADCompleted(Me, New fvGetGRNHEADCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiCancelGrn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiCancelGrn(ByVal sc As String, ByVal Grn As String, ByVal BrCode As String, ByVal Dt As String, ByVal Id As Double) As String
            ' Id is a Double and is serialized as an XML double, so integers above 2^53 lose
            ' precision before they are sent; for example, 9007199254740993 goes out as
            ' 9007199254740992.
            Dim results() As Object = Me.Invoke("fiCancelGrn", New Object() {sc, Grn, BrCode, Dt, Id})
            ' Casts the reply to String, as the declared return type requires.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fiCancelGrnAsync(ByVal sc As String, ByVal Grn As String, ByVal BrCode As String, ByVal Dt As String, ByVal Id As Double)
            ' Forwards with a Nothing user state.
            Me.fiCancelGrnAsync(sc, Grn, BrCode, Dt, Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fiCancelGrnAsync(ByVal sc As String, ByVal Grn As String, ByVal BrCode As String, ByVal Dt As String, ByVal Id As Double, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.fiCancelGrnOperationCompleted Is Nothing) Then
                Me.fiCancelGrnOperationCompleted = AddressOf Me.OnfiCancelGrnOperationCompleted
            End If
            ' The Double Id is boxed into the object array beside the strings; the serializer uses
            ' the method's declared type to encode it.
            Me.InvokeAsync("fiCancelGrn", New Object() {sc, Grn, BrCode, Dt, Id}, Me.fiCancelGrnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for fiCancelGrn.
        ''' </summary>
        Private Sub OnfiCancelGrnOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed cancellation goes unreported.
            If (Not (Me.fiCancelGrnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome to subscribers unchanged.
                RaiseEvent fiCancelGrnCompleted(Me, New fiCancelGrnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbADDCURRENCY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbADDCURRENCY(ByVal Ts As String, ByVal sC As String) As Boolean
            ' Sends Ts then sC.
            Dim results() As Object = Me.Invoke("fbADDCURRENCY", New Object() {Ts, sC})
            ' CType turns a Nothing result into False, so a missing value looks the same as the
            ' service reporting False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fbADDCURRENCYAsync(ByVal Ts As String, ByVal sC As String)
            ' Forwards with a Nothing user state.
            Me.fbADDCURRENCYAsync(Ts, sC, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fbADDCURRENCYAsync(ByVal Ts As String, ByVal sC As String, ByVal userState As Object)
            ' Stores one delegate for all fbADDCURRENCY calls.
            If (Me.fbADDCURRENCYOperationCompleted Is Nothing) Then
                Me.fbADDCURRENCYOperationCompleted = AddressOf Me.OnfbADDCURRENCYOperationCompleted
            End If
            ' Returns at once; the Boolean arrives through fbADDCURRENCYCompleted.
            Me.InvokeAsync("fbADDCURRENCY", New Object() {Ts, sC}, Me.fbADDCURRENCYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous add finishes.
        ''' </summary>
        Private Sub OnfbADDCURRENCYOperationCompleted(ByVal arg As Object)
            ' Drops the outcome if nobody subscribed.
            If (Not (Me.fbADDCURRENCYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the boxed Boolean at index zero.
                RaiseEvent fbADDCURRENCYCompleted(Me, New fbADDCURRENCYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCurrencyMas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCurrencyMas(ByVal C As String, ByVal sCode As Integer) As System.Data.DataSet
            ' sCode is an Integer sent as an XML int. With Option Strict Off, passing a string
            ' such as "12" converts implicitly at the call site, while a non-numeric string throws
            ' InvalidCastException before any request is made.
            Dim results() As Object = Me.Invoke("fvGetCurrencyMas", New Object() {C, sCode})
            ' Returns the DataSet, or Nothing when the reply has no value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCurrencyMasAsync(ByVal C As String, ByVal sCode As Integer)
            ' Forwards with a Nothing user state.
            Me.fvGetCurrencyMasAsync(C, sCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCurrencyMasAsync(ByVal C As String, ByVal sCode As Integer, ByVal userState As Object)
            ' Creates the delegate lazily for this operation.
            If (Me.fvGetCurrencyMasOperationCompleted Is Nothing) Then
                Me.fvGetCurrencyMasOperationCompleted = AddressOf Me.OnfvGetCurrencyMasOperationCompleted
            End If
            ' The Integer is boxed into the argument array.
            Me.InvokeAsync("fvGetCurrencyMas", New Object() {C, sCode}, Me.fvGetCurrencyMasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for fvGetCurrencyMas.
        ''' </summary>
        Private Sub OnfvGetCurrencyMasOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.fvGetCurrencyMasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome fields.
                RaiseEvent fvGetCurrencyMasCompleted(Me, New fvGetCurrencyMasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCancelledBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCancelledBill(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' The date range goes out as plain strings, so their format must be one the service
            ' parses. WsName and WsPwd travel as ordinary request elements, and any protection for
            ' them comes from the transport chosen by Url.
            Dim results() As Object = Me.Invoke("GetCancelledBill", New Object() {sConnStr, FromDt, ToDt, BRCOD, WsName, WsPwd})
            ' Casts index zero to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCancelledBillAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards with a Nothing user state.
            Me.GetCancelledBillAsync(sConnStr, FromDt, ToDt, BRCOD, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCancelledBillAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' One delegate is shared by all GetCancelledBill calls.
            If (Me.GetCancelledBillOperationCompleted Is Nothing) Then
                Me.GetCancelledBillOperationCompleted = AddressOf Me.OnGetCancelledBillOperationCompleted
            End If
            ' Sends the six strings in declared order without blocking.
            Me.InvokeAsync("GetCancelledBill", New Object() {sConnStr, FromDt, ToDt, BRCOD, WsName, WsPwd}, Me.GetCancelledBillOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after each asynchronous GetCancelledBill call ends.
        ''' </summary>
        Private Sub OnGetCancelledBillOperationCompleted(ByVal arg As Object)
            ' Exits when there are no subscribers.
            If (Not (Me.GetCancelledBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for GetCancelledBillCompleted.
                RaiseEvent GetCancelledBillCompleted(Me, New GetCancelledBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetRack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRack(ByVal SConnstr As String, ByVal CODE As String, ByVal Brcod As String, ByVal Ct As String) As System.Data.DataSet
            ' The four strings are sent in the order SConnstr, CODE, Brcod, Ct.
            Dim results() As Object = Me.Invoke("GetRack", New Object() {SConnstr, CODE, Brcod, Ct})
            ' Returns the DataSet or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRackAsync(ByVal SConnstr As String, ByVal CODE As String, ByVal Brcod As String, ByVal Ct As String)
            ' Forwards with a Nothing user state.
            Me.GetRackAsync(SConnstr, CODE, Brcod, Ct, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRackAsync(ByVal SConnstr As String, ByVal CODE As String, ByVal Brcod As String, ByVal Ct As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.GetRackOperationCompleted Is Nothing) Then
                Me.GetRackOperationCompleted = AddressOf Me.OnGetRackOperationCompleted
            End If
            ' Starts the request asynchronously.
            Me.InvokeAsync("GetRack", New Object() {SConnstr, CODE, Brcod, Ct}, Me.GetRackOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for GetRack.
        ''' </summary>
        Private Sub OnGetRackOperationCompleted(ByVal arg As Object)
            ' Does nothing without a subscriber.
            If (Not (Me.GetRackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome on unchanged.
                RaiseEvent GetRackCompleted(Me, New GetRackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSretReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSretReg(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Has the same parameter list and order as GetCancelledBill but calls a different
            ' remote operation.
            Dim results() As Object = Me.Invoke("GetSretReg", New Object() {sConnStr, FromDt, ToDt, BRCOD, WsName, WsPwd})
            ' Casts index zero to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSretRegAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards with a Nothing user state.
            Me.GetSretRegAsync(sConnStr, FromDt, ToDt, BRCOD, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSretRegAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' One delegate is kept per instance.
            If (Me.GetSretRegOperationCompleted Is Nothing) Then
                Me.GetSretRegOperationCompleted = AddressOf Me.OnGetSretRegOperationCompleted
            End If
            ' Sends the six strings without waiting.
            Me.InvokeAsync("GetSretReg", New Object() {sConnStr, FromDt, ToDt, BRCOD, WsName, WsPwd}, Me.GetSretRegOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous GetSretReg call ends.
        ''' </summary>
        Private Sub OnGetSretRegOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is attached.
            If (Not (Me.GetSretRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState.
                RaiseEvent GetSretRegCompleted(Me, New GetSretRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsGetXMLData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsGetXMLData(ByVal WSname As String, ByVal wspwd As String) As String
            ' Sends only the two credential strings; no connection string is part of this request.
            Dim results() As Object = Me.Invoke("fsGetXMLData", New Object() {WSname, wspwd})
            ' Returns the reply string as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsGetXMLDataAsync(ByVal WSname As String, ByVal wspwd As String)
            ' Forwards with a Nothing user state.
            Me.fsGetXMLDataAsync(WSname, wspwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsGetXMLDataAsync(ByVal WSname As String, ByVal wspwd As String, ByVal userState As Object)
            ' Creates the delegate on first asynchronous use.
            If (Me.fsGetXMLDataOperationCompleted Is Nothing) Then
                Me.fsGetXMLDataOperationCompleted = AddressOf Me.OnfsGetXMLDataOperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("fsGetXMLData", New Object() {WSname, wspwd}, Me.fsGetXMLDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for fsGetXMLData.
        ''' </summary>
        Private Sub OnfsGetXMLDataOperationCompleted(ByVal arg As Object)
            ' Drops the result when no handler is attached.
            If (Not (Me.fsGetXMLDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for fsGetXMLDataCompleted subscribers.
                RaiseEvent fsGetXMLDataCompleted(Me, New fsGetXMLDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
