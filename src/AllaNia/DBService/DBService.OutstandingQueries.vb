' These are SOAP client calls to a remote report service that returns DataSets, or a String for
' two operations, filtered by connection string, date or date range, branch code and other codes.
' Each operation has a blocking function that calls the base class Invoke and casts the first
' element of the result array. Each also has Async overloads that call InvokeAsync with a
' SendOrPostCallback field for that operation. The field is created on first use and points at a
' private handler, which wraps the base InvokeCompletedEventArgs in an operation-specific args
' object and raises that operation's Completed event only when someone has subscribed. Endpoint
' URL, timeout and transport settings come from the inherited SoapHttpClientProtocol.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for GetINCOMEEXPPROFIT. It stays Nothing until the first
        ''' asynchronous call assigns it, and every later call on this proxy instance reuses it.
        ''' </summary>
        Private GetINCOMEEXPPROFITOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each operation has its own callback field, so a completion is routed only to the handler
        ''' that raises that operation's event.
        ''' </summary>
        Private fvGetUNTYPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetUNADJPAYOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetCASHSALESACPOSTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetAcpayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' fvGetOUT and GetOUT (below) are separate server operations with different parameter
        ''' lists, so each keeps its own callback and Completed event.
        ''' </summary>
        Private fvGetOUTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fvGetOUTBILLINGOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUNADJRCTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetoutgrpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetoutgrpNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Belongs to GetOUT, which sends WsName and WsPwd after the five parameters that fvGetOUT
        ''' takes.
        ''' </summary>
        Private GetOUTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOUTNEWOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Overloads Sub GetINCOMEEXPPROFITAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal userState As Object)
            ' The delegate is built once per instance. Concurrent async calls of this operation
            ' all use the same callback and are told apart only by their userState.
            If (Me.GetINCOMEEXPPROFITOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this proxy instance, so the event is raised on
                ' the object that started the call.
                Me.GetINCOMEEXPPROFITOperationCompleted = AddressOf Me.OnGetINCOMEEXPPROFITOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class serializes the array in positional
            ' order, so the order must match the parameters the server operation declares. The
            ' operation name must also match a method of this class that carries the SOAP method
            ' attribute, because that is where the serialization settings are read. userState
            ' comes back unchanged in the completion args.
            Me.InvokeAsync("GetINCOMEEXPPROFIT", New Object() {sConnStr, FromDt, ToDt, Brcod}, Me.GetINCOMEEXPPROFITOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class posts this through the synchronization context captured when the call
        ''' started, so a UI caller gets it back on its own thread. arg is always the
        ''' InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OnGetINCOMEEXPPROFITOperationCompleted(ByVal arg As Object)
            ' GetINCOMEEXPPROFITCompletedEvent is the hidden delegate field Visual Basic creates
            ' for the GetINCOMEEXPPROFITCompleted event. When it is Nothing, the results, any
            ' Error and the Cancelled flag are dropped without notice.
            If (Not (Me.GetINCOMEEXPPROFITCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to the event args object, which is left to
                ' pick out element zero. Error and Cancelled pass through unchanged, so
                ' subscribers must check them before reading the result.
                RaiseEvent GetINCOMEEXPPROFITCompleted(Me, New GetINCOMEEXPPROFITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUNTYP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUNTYP(ByVal TC As String, ByVal UNTYP As String, ByVal ACCOD As String) As System.Data.DataSet
            ' Blocks until the HTTP response arrives. A SOAP fault from the server comes back as a
            ' SoapException and a transport failure as a WebException, both raised from Invoke.
            ' TC, UNTYP and ACCOD go out in that order as the wrapped request's children.
            Dim results() As Object = Me.Invoke("fvGetUNTYP", New Object() {TC, UNTYP, ACCOD})
            ' With no ByRef parameters, the result array holds just the return value, so
            ' results(0) is the DataSet. An empty response element gives Nothing. Any payload that
            ' is not a DataSet makes CType throw InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUNTYPAsync(ByVal TC As String, ByVal UNTYP As String, ByVal ACCOD As String)
            ' Passes Nothing as userState. The completion event then carries Nothing in UserState,
            ' and callers cannot tell overlapping calls of this operation apart.
            Me.fvGetUNTYPAsync(TC, UNTYP, ACCOD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUNTYPAsync(ByVal TC As String, ByVal UNTYP As String, ByVal ACCOD As String, ByVal userState As Object)
            ' Same lazy setup as the other operations. Checking for Nothing keeps repeated calls
            ' from allocating a new delegate each time.
            If (Me.fvGetUNTYPOperationCompleted Is Nothing) Then
                Me.fvGetUNTYPOperationCompleted = AddressOf Me.OnfvGetUNTYPOperationCompleted
            End If
            ' Three strings are sent. An argument passed as Nothing is still serialized in its
            ' slot, so the array length always matches the operation's signature.
            Me.InvokeAsync("fvGetUNTYP", New Object() {TC, UNTYP, ACCOD}, Me.fvGetUNTYPOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUNTYPOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completed call has no visible effect, including when it
            ' failed.
            If (Not (Me.fvGetUNTYPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUNTYPCompleted(Me, New fvGetUNTYPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetUNADJPAY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetUNADJPAY(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String) As System.Data.DataSet
            ' Sends five strings. FromDt and ToDt travel as plain text, so the date format is
            ' whatever the caller supplies and the server must accept it as is.
            Dim results() As Object = Me.Invoke("fvGetUNADJPAY", New Object() {sConnStr, FromDt, ToDt, Brcod, COD})
            ' For example, if the server returns a DataSet with one table, results has length 1
            ' and results(0) is that DataSet, rebuilt from the response XML on the client.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetUNADJPAYAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String)
            ' Calls the six-parameter overload with the same values in the same order and Nothing
            ' as userState.
            Me.fvGetUNADJPAYAsync(sConnStr, FromDt, ToDt, Brcod, COD, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetUNADJPAYAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal userState As Object)
            ' The first asynchronous call of this operation creates the callback. Later calls,
            ' even while earlier ones are still running, reuse it.
            If (Me.fvGetUNADJPAYOperationCompleted Is Nothing) Then
                Me.fvGetUNADJPAYOperationCompleted = AddressOf Me.OnfvGetUNADJPAYOperationCompleted
            End If
            ' COD is appended last, so the order is connection string, two dates, branch code,
            ' COD.
            Me.InvokeAsync("fvGetUNADJPAY", New Object() {sConnStr, FromDt, ToDt, Brcod, COD}, Me.fvGetUNADJPAYOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetUNADJPAYOperationCompleted(ByVal arg As Object)
            ' Reads the hidden field of the fvGetUNADJPAYCompleted event. Subscribing or
            ' unsubscribing between the check and the raise only affects which handlers run.
            If (Not (Me.fvGetUNADJPAYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetUNADJPAYCompleted(Me, New fvGetUNADJPAYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCASHSALESACPOST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCASHSALESACPOST(ByVal sCons As String, ByVal Dt As String, ByVal Dtt As String, ByVal Brcod As String) As String
            ' Unlike the DataSet operations above, this one returns a String. The parameter names
            ' differ (sCons, Dt, Dtt), but they still go out by position.
            Dim results() As Object = Me.Invoke("fvGetCASHSALESACPOST", New Object() {sCons, Dt, Dtt, Brcod})
            ' A String result travels as element text. An empty or missing element yields an empty
            ' String or Nothing here, as the serializer produces it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetCASHSALESACPOSTAsync(ByVal sCons As String, ByVal Dt As String, ByVal Dtt As String, ByVal Brcod As String)
            ' Uses Nothing as userState, as the other short overloads do.
            Me.fvGetCASHSALESACPOSTAsync(sCons, Dt, Dtt, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetCASHSALESACPOSTAsync(ByVal sCons As String, ByVal Dt As String, ByVal Dtt As String, ByVal Brcod As String, ByVal userState As Object)
            ' Creates the callback field on first use. It belongs to this operation alone.
            If (Me.fvGetCASHSALESACPOSTOperationCompleted Is Nothing) Then
                Me.fvGetCASHSALESACPOSTOperationCompleted = AddressOf Me.OnfvGetCASHSALESACPOSTOperationCompleted
            End If
            ' Four strings go out. The completion args built later carry the String result inside
            ' the Results array.
            Me.InvokeAsync("fvGetCASHSALESACPOST", New Object() {sCons, Dt, Dtt, Brcod}, Me.fvGetCASHSALESACPOSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCASHSALESACPOSTOperationCompleted(ByVal arg As Object)
            ' When there is no subscriber, the returned String is discarded.
            If (Not (Me.fvGetCASHSALESACPOSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetCASHSALESACPOSTCompleted(Me, New fvGetCASHSALESACPOSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetAcpay", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetAcpay(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String) As System.Data.DataSet
            ' ofrom is the fifth and last parameter. The same five-parameter layout is shared by
            ' fvGetOUT and fvGetOUTBILLING, which name different server operations.
            Dim results() As Object = Me.Invoke("fvGetAcpay", New Object() {sConnStr, ToDt, Brcod, COD, ofrom})
            ' Casts the first result to DataSet, as the other DataSet operations do.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetAcpayAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String)
            ' The five values are forwarded in the same order, with userState Nothing.
            Me.fvGetAcpayAsync(sConnStr, ToDt, Brcod, COD, ofrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetAcpayAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal userState As Object)
            ' Callback is set up lazily for fvGetAcpay only.
            If (Me.fvGetAcpayOperationCompleted Is Nothing) Then
                Me.fvGetAcpayOperationCompleted = AddressOf Me.OnfvGetAcpayOperationCompleted
            End If
            ' The operation name string picks both the SOAP action header and the request element.
            ' Sending identical arguments with a different name calls a different server
            ' operation.
            Me.InvokeAsync("fvGetAcpay", New Object() {sConnStr, ToDt, Brcod, COD, ofrom}, Me.fvGetAcpayOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetAcpayOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler exists, so subscribe before starting the
            ' call to be sure of seeing the result.
            If (Not (Me.fvGetAcpayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetAcpayCompleted(Me, New fvGetAcpayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOUT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOUT(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String) As System.Data.DataSet
            ' Same parameters as fvGetAcpay but a different operation name, so the server runs a
            ' different query on the same inputs.
            Dim results() As Object = Me.Invoke("fvGetOUT", New Object() {sConnStr, ToDt, Brcod, COD, ofrom})
            ' A DataSet is expected. Any other payload type makes the cast throw on the calling
            ' thread.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOUTAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String)
            ' The convenience overload sets userState to Nothing.
            Me.fvGetOUTAsync(sConnStr, ToDt, Brcod, COD, ofrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOUTAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal userState As Object)
            ' Lazily creates the callback used by every asynchronous fvGetOUT call on this
            ' instance.
            If (Me.fvGetOUTOperationCompleted Is Nothing) Then
                Me.fvGetOUTOperationCompleted = AddressOf Me.OnfvGetOUTOperationCompleted
            End If
            ' Passes the five values positionally, in the same order as the blocking fvGetOUT.
            Me.InvokeAsync("fvGetOUT", New Object() {sConnStr, ToDt, Brcod, COD, ofrom}, Me.fvGetOUTOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetOUTOperationCompleted(ByVal arg As Object)
            ' Results are dropped when no handler is attached.
            If (Not (Me.fvGetOUTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetOUTCompleted(Me, New fvGetOUTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOUTBILLING", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOUTBILLING(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String) As System.Data.DataSet
            ' Same five-parameter layout as fvGetOUT, sent under the fvGetOUTBILLING operation
            ' name.
            Dim results() As Object = Me.Invoke("fvGetOUTBILLING", New Object() {sConnStr, ToDt, Brcod, COD, ofrom})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOUTBILLINGAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String)
            ' Forwards the arguments with Nothing as userState.
            Me.fvGetOUTBILLINGAsync(sConnStr, ToDt, Brcod, COD, ofrom, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOUTBILLINGAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal userState As Object)
            ' First use assigns the callback, and it is reused afterwards.
            If (Me.fvGetOUTBILLINGOperationCompleted Is Nothing) Then
                Me.fvGetOUTBILLINGOperationCompleted = AddressOf Me.OnfvGetOUTBILLINGOperationCompleted
            End If
            ' Starts the call and returns at once. The outcome arrives only through
            ' fvGetOUTBILLINGCompleted.
            Me.InvokeAsync("fvGetOUTBILLING", New Object() {sConnStr, ToDt, Brcod, COD, ofrom}, Me.fvGetOUTBILLINGOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetOUTBILLINGOperationCompleted(ByVal arg As Object)
            ' Raises fvGetOUTBILLINGCompleted only when a handler has been attached.
            If (Not (Me.fvGetOUTBILLINGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetOUTBILLINGCompleted(Me, New fvGetOUTBILLINGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUNADJRCT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUNADJRCT(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal WsName As String, ByVal WsPwd As String) As String
            ' Seven strings go out. WsName and WsPwd are the sixth and seventh parameters of the
            ' request body, separate from any credentials set on the base class. The reply is a
            ' String, not a DataSet.
            Dim results() As Object = Me.Invoke("GetUNADJRCT", New Object() {sConnStr, FromDt, ToDt, Brcod, COD, WsName, WsPwd})
            ' results(0) holds the returned String, or Nothing if the response element was absent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUNADJRCTAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards all seven values and adds Nothing for userState.
            Me.GetUNADJRCTAsync(sConnStr, FromDt, ToDt, Brcod, COD, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUNADJRCTAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Lazy, per-instance creation of the GetUNADJRCT callback.
            If (Me.GetUNADJRCTOperationCompleted Is Nothing) Then
                Me.GetUNADJRCTOperationCompleted = AddressOf Me.OnGetUNADJRCTOperationCompleted
            End If
            ' The array repeats the blocking method's order exactly, including the two trailing
            ' WsName and WsPwd values.
            Me.InvokeAsync("GetUNADJRCT", New Object() {sConnStr, FromDt, ToDt, Brcod, COD, WsName, WsPwd}, Me.GetUNADJRCTOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUNADJRCTOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.GetUNADJRCTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUNADJRCTCompleted(Me, New GetUNADJRCTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Getoutgrp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Getoutgrp(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal Gcod As String, ByVal ofrom As String, ByVal MRep As Integer, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' MRep is the only Integer parameter in this group and is serialized as an int
            ' element. For example, MRep = 1 puts a boxed Integer 1 at index 6 of the nine-element
            ' array, between ofrom and WsName.
            Dim results() As Object = Me.Invoke("Getoutgrp", New Object() {sConnStr, ToDt, Brcod, COD, Gcod, ofrom, MRep, WsName, WsPwd})
            ' Casts the first result to DataSet, as the other DataSet operations do.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetoutgrpAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal Gcod As String, ByVal ofrom As String, ByVal MRep As Integer, ByVal WsName As String, ByVal WsPwd As String)
            ' Nine values plus Nothing for userState go to the ten-parameter overload.
            Me.GetoutgrpAsync(sConnStr, ToDt, Brcod, COD, Gcod, ofrom, MRep, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetoutgrpAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal Gcod As String, ByVal ofrom As String, ByVal MRep As Integer, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' GetoutgrpNEW has its own callback field, so the two grouped reports never share
            ' completion handling.
            If (Me.GetoutgrpOperationCompleted Is Nothing) Then
                Me.GetoutgrpOperationCompleted = AddressOf Me.OnGetoutgrpOperationCompleted
            End If
            ' If this is called with userState "A", the GetoutgrpCompleted args later report
            ' UserState = "A", which lets a caller match overlapping Getoutgrp replies to their
            ' requests.
            Me.InvokeAsync("Getoutgrp", New Object() {sConnStr, ToDt, Brcod, COD, Gcod, ofrom, MRep, WsName, WsPwd}, Me.GetoutgrpOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetoutgrpOperationCompleted(ByVal arg As Object)
            ' Raises GetoutgrpCompleted only if someone subscribed.
            If (Not (Me.GetoutgrpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetoutgrpCompleted(Me, New GetoutgrpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetoutgrpNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetoutgrpNEW(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal Gcod As String, ByVal ofrom As String, ByVal MRep As Integer, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Same nine parameters and order as Getoutgrp, sent under the GetoutgrpNEW operation
            ' name.
            Dim results() As Object = Me.Invoke("GetoutgrpNEW", New Object() {sConnStr, ToDt, Brcod, COD, Gcod, ofrom, MRep, WsName, WsPwd})
            ' Casts the first result to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetoutgrpNEWAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal Gcod As String, ByVal ofrom As String, ByVal MRep As Integer, ByVal WsName As String, ByVal WsPwd As String)
            ' Calls the full overload with userState Nothing.
            Me.GetoutgrpNEWAsync(sConnStr, ToDt, Brcod, COD, Gcod, ofrom, MRep, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetoutgrpNEWAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal Gcod As String, ByVal ofrom As String, ByVal MRep As Integer, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' First use creates the callback.
            If (Me.GetoutgrpNEWOperationCompleted Is Nothing) Then
                Me.GetoutgrpNEWOperationCompleted = AddressOf Me.OnGetoutgrpNEWOperationCompleted
            End If
            ' Starts the call without blocking, using the same positional array as the blocking
            ' GetoutgrpNEW.
            Me.InvokeAsync("GetoutgrpNEW", New Object() {sConnStr, ToDt, Brcod, COD, Gcod, ofrom, MRep, WsName, WsPwd}, Me.GetoutgrpNEWOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetoutgrpNEWOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler exists, so unobserved failures go unnoticed.
            If (Not (Me.GetoutgrpNEWCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetoutgrpNEWCompleted(Me, New GetoutgrpNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOUT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOUT(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Compared with fvGetOUT, this adds WsName and WsPwd after ofrom, making seven
            ' positional values.
            Dim results() As Object = Me.Invoke("GetOUT", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd})
            ' Casts the first result to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOUTAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards seven values plus Nothing for userState.
            Me.GetOUTAsync(sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOUTAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Kept separate from the fvGetOUT callback so that the two operations raise separate
            ' events.
            If (Me.GetOUTOperationCompleted Is Nothing) Then
                Me.GetOUTOperationCompleted = AddressOf Me.OnGetOUTOperationCompleted
            End If
            ' Starts the asynchronous call with the same seven values in the same order.
            Me.InvokeAsync("GetOUT", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd}, Me.GetOUTOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOUTOperationCompleted(ByVal arg As Object)
            ' Raises GetOUTCompleted only when a handler is attached.
            If (Not (Me.GetOUTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOUTCompleted(Me, New GetOUTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOUTNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOUTNEW(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Same seven parameters as GetOUT, sent under the GetOUTNEW operation name.
            Dim results() As Object = Me.Invoke("GetOUTNEW", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd})
            ' Casts the first result to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOUTNEWAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Adds Nothing as userState and delegates to the eight-parameter overload.
            Me.GetOUTNEWAsync(sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOUTNEWAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' First use creates the callback, and later calls reuse it.
            If (Me.GetOUTNEWOperationCompleted Is Nothing) Then
                Me.GetOUTNEWOperationCompleted = AddressOf Me.OnGetOUTNEWOperationCompleted
            End If
            ' Returns immediately. The DataSet arrives later in GetOUTNEWCompleted.
            Me.InvokeAsync("GetOUTNEW", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd}, Me.GetOUTNEWOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOUTNEWOperationCompleted(ByVal arg As Object)
            ' Completion is raised only when a handler is attached.
            If (Not (Me.GetOUTNEWCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOUTNEWCompleted(Me, New GetOUTNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOUTPDC", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOUTPDC(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Takes the same seven parameters as GetOUT and GetOUTNEW and sends them under the
            ' GetOUTPDC operation name.
            Dim results() As Object = Me.Invoke("GetOUTPDC", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd})
            ' Casts the first result to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOUTPDCAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards the seven values with Nothing as userState to the overload that also takes
            ' a userState.
            Me.GetOUTPDCAsync(sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd, Nothing)
        End Sub
        
    End Class
    
End Namespace
