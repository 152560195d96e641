' Adds SOAP client operations to the DBService proxy, and each remote method follows the same
' pattern: a blocking function, a pair of async overloads and a private completion handler. A
' blocking call packs its arguments into an object array in declared order, passes it to the
' inherited Invoke, and casts element 0 of the reply to the return type. An async call first
' stores a callback delegate in a per-operation field if none is there yet, then hands the same
' array to InvokeAsync. The completion handler later wraps the framework's
' InvokeCompletedEventArgs into operation-specific event arguments and raises the matching
' Completed event. The delegate fields and event backing fields are shared across the partial
' class, so handler names, operation-name strings and parameter lists must stay in step with each
' other and with the server contract.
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
        ''' Completion handler for the fbADD_LOYALTYLINK async call started elsewhere in this
        ''' partial class. It tests the compiler-generated backing field of the
        ''' fbADD_LOYALTYLINKCompleted event, so event arguments are only built when at least one
        ''' handler is attached.
        ''' </summary>
        Private Sub OnfbADD_LOYALTYLINKOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbADD_LOYALTYLINKCompletedEvent) Is Nothing) Then
                ' The framework hands completion data over as Object. The cast relies on
                ' InvokeAsync having been given this handler, because InvokeAsync always passes
                ' InvokeCompletedEventArgs; wiring this handler to any other callback source would
                ' throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A failed or
                ' cancelled call still raises this event, so subscribers must check Error and
                ' Cancelled before trusting Results.
                RaiseEvent fbADD_LOYALTYLINKCompleted(Me, New fbADD_LOYALTYLINKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction header and the request and response namespaces. With
        ''' Literal use and Wrapped style, the body is one element named after the operation, with
        ''' one child per parameter named after that parameter, so renaming a parameter here changes
        ''' the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FvGetFUNDFLOWSCH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FvGetFUNDFLOWSCH(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Grcod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Invoke blocks until the reply arrives and throws SoapException for a SOAP fault or
            ' WebException for a transport failure, so no value is returned on failure. The array
            ' order must match the parameter order above.
            Dim results() As Object = Me.Invoke("FvGetFUNDFLOWSCH", New Object() {sConnStr, FromDt, ToDt, Brcod, Grcod, WsName, WsPwd})
            ' The cast to DataSet is a reference conversion, so a null return value arrives as
            ' Nothing and callers should test for it before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This convenience overload passes Nothing as user state, so overlapping FvGetFUNDFLOWSCH
        ''' calls cannot be told apart by UserState in the Completed event.
        ''' </summary>
        Public Overloads Sub FvGetFUNDFLOWSCHAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Grcod As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.FvGetFUNDFLOWSCHAsync(sConnStr, FromDt, ToDt, Brcod, Grcod, WsName, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub FvGetFUNDFLOWSCHAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Grcod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so later calls
            ' reuse one delegate instance for this operation.
            If (Me.FvGetFUNDFLOWSCHOperationCompleted Is Nothing) Then
                Me.FvGetFUNDFLOWSCHOperationCompleted = AddressOf Me.OnFvGetFUNDFLOWSCHOperationCompleted
            End If
            ' InvokeAsync returns at once and sends the reply to the stored callback. The
            ' framework captures the caller's synchronization context, so a call started on a UI
            ' thread raises its Completed event on that thread.
            Me.InvokeAsync("FvGetFUNDFLOWSCH", New Object() {sConnStr, FromDt, ToDt, Brcod, Grcod, WsName, WsPwd}, Me.FvGetFUNDFLOWSCHOperationCompleted, userState)
        End Sub
        
        Private Sub OnFvGetFUNDFLOWSCHOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is dropped silently, so a handler must be attached
            ' before FvGetFUNDFLOWSCHAsync is called, or the result is lost.
            If (Not (Me.FvGetFUNDFLOWSCHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FvGetFUNDFLOWSCHCompleted(Me, New FvGetFUNDFLOWSCHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddPTxmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddPTxmas(ByVal Ts As String, ByVal sCons As String, ByVal wsname As String, ByVal wspwd As String) As Boolean
            ' Ts is sent as a plain string element, so its content and format are entirely the
            ' caller's responsibility; nothing here checks them.
            Dim results() As Object = Me.Invoke("fbAddPTxmas", New Object() {Ts, sCons, wsname, wspwd})
            ' results(0) is unboxed to Boolean. Under Option Strict Off, CType uses VB conversion
            ' rules, and a Nothing value would become False rather than raise an error.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same forwarding pattern as the other parameterless-state overloads: userState is
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub fbAddPTxmasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wsname As String, ByVal wspwd As String)
            Me.fbAddPTxmasAsync(Ts, sCons, wsname, wspwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddPTxmasAsync(ByVal Ts As String, ByVal sCons As String, ByVal wsname As String, ByVal wspwd As String, ByVal userState As Object)
            If (Me.fbAddPTxmasOperationCompleted Is Nothing) Then
                ' The field holds the delegate only for fbAddPTxmas; each operation keeps its own
                ' field, so handlers are never shared between operations.
                Me.fbAddPTxmasOperationCompleted = AddressOf Me.OnfbAddPTxmasOperationCompleted
            End If
            Me.InvokeAsync("fbAddPTxmas", New Object() {Ts, sCons, wsname, wspwd}, Me.fbAddPTxmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddPTxmasOperationCompleted(ByVal arg As Object)
            ' Event arguments are built from the same InvokeCompletedEventArgs instance the
            ' framework passed in, so Results here is the raw object array whose element 0 is the
            ' Boolean reply.
            If (Not (Me.fbAddPTxmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddPTxmasCompleted(Me, New fbAddPTxmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal f() As Byte, ByVal Destfilename As String, ByVal Username As String, ByVal Pwd As String) As String
            ' The argument order is file bytes, destination name, Username, Pwd. The array length
            ' is not checked, so an empty array is sent as is.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {f, Destfilename, Username, Pwd})
            ' The reply string is returned as the server sends it; the proxy gives it no meaning
            ' of its own.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UploadFileAsync(ByVal f() As Byte, ByVal Destfilename As String, ByVal Username As String, ByVal Pwd As String)
            Me.UploadFileAsync(f, Destfilename, Username, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only the array reference is handed to InvokeAsync, so the caller should leave the array
        ''' unchanged until UploadFileCompleted fires.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal f() As Byte, ByVal Destfilename As String, ByVal Username As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.UploadFileOperationCompleted Is Nothing) Then
                Me.UploadFileOperationCompleted = AddressOf Me.OnUploadFileOperationCompleted
            End If
            Me.InvokeAsync("UploadFile", New Object() {f, Destfilename, Username, Pwd}, Me.UploadFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileOperationCompleted(ByVal arg As Object)
            ' A long upload that completes after the form or caller has gone still runs this
            ' handler, because the delegate field keeps a reference to this proxy instance.
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileCompleted(Me, New UploadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fiDeletePTxmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fiDeletePTxmas(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal wspwd As String) As Short
            Dim results() As Object = Me.Invoke("fiDeletePTxmas", New Object() {sCons, sCode, wsname, wspwd})
            ' The reply is unboxed to Short, with a range of -32768 to 32767; what a particular
            ' value means is decided by the server.
            Return CType(results(0),Short)
        End Function
        
        Public Overloads Sub fiDeletePTxmasAsync(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal wspwd As String)
            Me.fiDeletePTxmasAsync(sCons, sCode, wsname, wspwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array is rebuilt for the async path in the same order as the blocking call;
        ''' keep both arrays identical when adding a parameter.
        ''' </summary>
        Public Overloads Sub fiDeletePTxmasAsync(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal wspwd As String, ByVal userState As Object)
            If (Me.fiDeletePTxmasOperationCompleted Is Nothing) Then
                Me.fiDeletePTxmasOperationCompleted = AddressOf Me.OnfiDeletePTxmasOperationCompleted
            End If
            Me.InvokeAsync("fiDeletePTxmas", New Object() {sCons, sCode, wsname, wspwd}, Me.fiDeletePTxmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfiDeletePTxmasOperationCompleted(ByVal arg As Object)
            ' Raised on the captured synchronization context described for the other async calls,
            ' so UI controls can be touched directly in a subscriber.
            If (Not (Me.fiDeletePTxmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fiDeletePTxmasCompleted(Me, New fiDeletePTxmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPTxmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPTxmas(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal Wspwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetPTxmas", New Object() {sCons, sCode, wsname, Wspwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetPTxmasAsync(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal Wspwd As String)
            Me.fvGetPTxmasAsync(sCons, sCode, wsname, Wspwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetPTxmasAsync(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal Wspwd As String, ByVal userState As Object)
            ' If this delegate setup is skipped, InvokeAsync would get Nothing as its callback and
            ' fvGetPTxmasCompleted would never be raised.
            If (Me.fvGetPTxmasOperationCompleted Is Nothing) Then
                Me.fvGetPTxmasOperationCompleted = AddressOf Me.OnfvGetPTxmasOperationCompleted
            End If
            Me.InvokeAsync("fvGetPTxmas", New Object() {sCons, sCode, wsname, Wspwd}, Me.fvGetPTxmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPTxmasOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPTxmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPTxmasCompleted(Me, New fvGetPTxmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDeptSalesdet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDeptSalesdet(ByVal Scon As String, ByVal brcod As String, ByVal dtf As String, ByVal dtt As String, ByVal dept As String, ByVal Wsname As String, ByVal Wspwd As String) As System.Data.DataSet
            ' Seven arguments in declared order: Scon, brcod, the two date strings, dept, then
            ' Wsname and Wspwd.
            Dim results() As Object = Me.Invoke("fvGetDeptSalesdet", New Object() {Scon, brcod, dtf, dtt, dept, Wsname, Wspwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetDeptSalesdetAsync(ByVal Scon As String, ByVal brcod As String, ByVal dtf As String, ByVal dtt As String, ByVal dept As String, ByVal Wsname As String, ByVal Wspwd As String)
            Me.fvGetDeptSalesdetAsync(Scon, brcod, dtf, dtt, dept, Wsname, Wspwd, Nothing)
        End Sub
        
        Public Overloads Sub fvGetDeptSalesdetAsync(ByVal Scon As String, ByVal brcod As String, ByVal dtf As String, ByVal dtt As String, ByVal dept As String, ByVal Wsname As String, ByVal Wspwd As String, ByVal userState As Object)
            If (Me.fvGetDeptSalesdetOperationCompleted Is Nothing) Then
                Me.fvGetDeptSalesdetOperationCompleted = AddressOf Me.OnfvGetDeptSalesdetOperationCompleted
            End If
            ' The userState object, if not Nothing, is returned untouched in the event arguments,
            ' which lets a caller match a reply to the department it asked for.
            Me.InvokeAsync("fvGetDeptSalesdet", New Object() {Scon, brcod, dtf, dtt, dept, Wsname, Wspwd}, Me.fvGetDeptSalesdetOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDeptSalesdetOperationCompleted(ByVal arg As Object)
            ' As in the other handlers, only the event arguments type differs; the raise logic is
            ' the same for every operation.
            If (Not (Me.fvGetDeptSalesdetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDeptSalesdetCompleted(Me, New fvGetDeptSalesdetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FvGetCASHFLOWGROUP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FvGetCASHFLOWGROUP(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Six elements are sent. Adding a group or ledger filter to this call would change the
            ' wrapped message and need a matching server operation.
            Dim results() As Object = Me.Invoke("FvGetCASHFLOWGROUP", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FvGetCASHFLOWGROUPAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.FvGetCASHFLOWGROUPAsync(sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub FvGetCASHFLOWGROUPAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.FvGetCASHFLOWGROUPOperationCompleted Is Nothing) Then
                Me.FvGetCASHFLOWGROUPOperationCompleted = AddressOf Me.OnFvGetCASHFLOWGROUPOperationCompleted
            End If
            ' Uses the same array shape as the blocking call; the async path adds no arguments of
            ' its own to the message.
            Me.InvokeAsync("FvGetCASHFLOWGROUP", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd}, Me.FvGetCASHFLOWGROUPOperationCompleted, userState)
        End Sub
        
        Private Sub OnFvGetCASHFLOWGROUPOperationCompleted(ByVal arg As Object)
            ' Subscribers are checked at completion time, not when the call starts, so a handler
            ' attached after FvGetCASHFLOWGROUPAsync but before the reply still receives it.
            If (Not (Me.FvGetCASHFLOWGROUPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FvGetCASHFLOWGROUPCompleted(Me, New FvGetCASHFLOWGROUPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FvGetCASHFLOWSCH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FvGetCASHFLOWSCH(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal gRCod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' gRCod sits fifth, between Brcod and WsName, which matches the position of Grcod in
            ' FvGetFUNDFLOWSCH.
            Dim results() As Object = Me.Invoke("FvGetCASHFLOWSCH", New Object() {sConnStr, FromDt, ToDt, Brcod, gRCod, WsName, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FvGetCASHFLOWSCHAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal gRCod As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.FvGetCASHFLOWSCHAsync(sConnStr, FromDt, ToDt, Brcod, gRCod, WsName, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub FvGetCASHFLOWSCHAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal gRCod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.FvGetCASHFLOWSCHOperationCompleted Is Nothing) Then
                Me.FvGetCASHFLOWSCHOperationCompleted = AddressOf Me.OnFvGetCASHFLOWSCHOperationCompleted
            End If
            ' Starting a second call before the first completes is allowed when userState is
            ' Nothing; both replies then arrive through the same delegate and event.
            Me.InvokeAsync("FvGetCASHFLOWSCH", New Object() {sConnStr, FromDt, ToDt, Brcod, gRCod, WsName, WsPwd}, Me.FvGetCASHFLOWSCHOperationCompleted, userState)
        End Sub
        
        Private Sub OnFvGetCASHFLOWSCHOperationCompleted(ByVal arg As Object)
            ' Results arrive through this handler as an object array, and the DataSet is element 0
            ' of it, exactly as in the blocking call.
            If (Not (Me.FvGetCASHFLOWSCHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FvGetCASHFLOWSCHCompleted(Me, New FvGetCASHFLOWSCHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FvGetCASHFLOWLED", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FvGetCASHFLOWLED(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal LECod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("FvGetCASHFLOWLED", New Object() {sConnStr, FromDt, ToDt, Brcod, LECod, WsName, WsPwd})
            ' The same Nothing check as the other DataSet calls applies before the caller reads
            ' any tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FvGetCASHFLOWLEDAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal LECod As String, ByVal WsName As String, ByVal WsPwd As String)
            Me.FvGetCASHFLOWLEDAsync(sConnStr, FromDt, ToDt, Brcod, LECod, WsName, WsPwd, Nothing)
        End Sub
        
        Public Overloads Sub FvGetCASHFLOWLEDAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal LECod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            If (Me.FvGetCASHFLOWLEDOperationCompleted Is Nothing) Then
                Me.FvGetCASHFLOWLEDOperationCompleted = AddressOf Me.OnFvGetCASHFLOWLEDOperationCompleted
            End If
            ' The async call sends the same seven values; the reply is read only in
            ' OnFvGetCASHFLOWLEDOperationCompleted.
            Me.InvokeAsync("FvGetCASHFLOWLED", New Object() {sConnStr, FromDt, ToDt, Brcod, LECod, WsName, WsPwd}, Me.FvGetCASHFLOWLEDOperationCompleted, userState)
        End Sub
        
        Private Sub OnFvGetCASHFLOWLEDOperationCompleted(ByVal arg As Object)
            ' With no subscriber, completion leaves no trace, and a SOAP fault is neither raised
            ' nor logged here.
            If (Not (Me.FvGetCASHFLOWLEDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FvGetCASHFLOWLEDCompleted(Me, New FvGetCASHFLOWLEDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCOMBOPACK", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCOMBOPACK(ByVal sCons As String, ByVal PMCOD As String, ByRef RsDet As System.Data.DataSet) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetCOMBOPACK", New Object() {sCons, PMCOD, RsDet})
            ' results(1) holds the out value and results(0) holds the return value. RsDet is
            ' overwritten before returning, so the caller's variable is replaced even if it
            ' pointed to a filled DataSet.
            RsDet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The async forms take RsDet ByVal, so the caller's variable is never updated; the second
        ''' DataSet is available only from the results carried by fvGetCOMBOPACKCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub fvGetCOMBOPACKAsync(ByVal sCons As String, ByVal PMCOD As String, ByVal RsDet As System.Data.DataSet)
            Me.fvGetCOMBOPACKAsync(sCons, PMCOD, RsDet, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCOMBOPACKAsync(ByVal sCons As String, ByVal PMCOD As String, ByVal RsDet As System.Data.DataSet, ByVal userState As Object)
            If (Me.fvGetCOMBOPACKOperationCompleted Is Nothing) Then
                Me.fvGetCOMBOPACKOperationCompleted = AddressOf Me.OnfvGetCOMBOPACKOperationCompleted
            End If
            Me.InvokeAsync("fvGetCOMBOPACK", New Object() {sCons, PMCOD, RsDet}, Me.fvGetCOMBOPACKOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCOMBOPACKOperationCompleted(ByVal arg As Object)
            ' The Results array here has two elements, matching the blocking call: element 0 is
            ' the return DataSet and element 1 is the out DataSet.
            If (Not (Me.fvGetCOMBOPACKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetCOMBOPACKCompleted(Me, New fvGetCOMBOPACKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddCombopack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddCombopack(ByVal Ts As String, ByVal sCons As String, ByVal rxml As String, ByVal Usr As String) As Double
            Dim results() As Object = Me.Invoke("fbAddCombopack", New Object() {Ts, sCons, rxml, Usr})
            ' The reply is unboxed to Double; its meaning is defined by the server.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub fbAddCombopackAsync(ByVal Ts As String, ByVal sCons As String, ByVal rxml As String, ByVal Usr As String)
            Me.fbAddCombopackAsync(Ts, sCons, rxml, Usr, Nothing)
        End Sub
        
        Public Overloads Sub fbAddCombopackAsync(ByVal Ts As String, ByVal sCons As String, ByVal rxml As String, ByVal Usr As String, ByVal userState As Object)
            If (Me.fbAddCombopackOperationCompleted Is Nothing) Then
                Me.fbAddCombopackOperationCompleted = AddressOf Me.OnfbAddCombopackOperationCompleted
            End If
            ' The argument array is again Ts, sCons, rxml and Usr, in the same order as the
            ' blocking call.
            Me.InvokeAsync("fbAddCombopack", New Object() {Ts, sCons, rxml, Usr}, Me.fbAddCombopackOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddCombopackOperationCompleted(ByVal arg As Object)
            ' The same event-argument forwarding applies; subscribers read the Double reply from
            ' element 0 of Results once Error is Nothing.
            If (Not (Me.fbAddCombopackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddCombopackCompleted(Me, New fbAddCombopackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBillsale", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBillsale(ByVal Scon As String, ByVal Dtfr As Date, ByVal Dtto As Date, ByVal Brcod As String, ByVal Typ As String) As System.Data.DataSet
            ' Five arguments, with no trailing name/password pair; Typ is passed as a string
            ' without any validation here.
            Dim results() As Object = Me.Invoke("fvGetBillsale", New Object() {Scon, Dtfr, Dtto, Brcod, Typ})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetBillsaleAsync(ByVal Scon As String, ByVal Dtfr As Date, ByVal Dtto As Date, ByVal Brcod As String, ByVal Typ As String)
            Me.fvGetBillsaleAsync(Scon, Dtfr, Dtto, Brcod, Typ, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBillsaleAsync(ByVal Scon As String, ByVal Dtfr As Date, ByVal Dtto As Date, ByVal Brcod As String, ByVal Typ As String, ByVal userState As Object)
            If (Me.fvGetBillsaleOperationCompleted Is Nothing) Then
                Me.fvGetBillsaleOperationCompleted = AddressOf Me.OnfvGetBillsaleOperationCompleted
            End If
            ' Date values are boxed into the array, so their Kind travels with them and is
            ' honoured when the request is serialized.
            Me.InvokeAsync("fvGetBillsale", New Object() {Scon, Dtfr, Dtto, Brcod, Typ}, Me.fvGetBillsaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBillsaleOperationCompleted(ByVal arg As Object)
            ' This is the last completion handler in the class; like the others, it raises nothing
            ' when fvGetBillsaleCompleted has no subscribers.
            If (Not (Me.fvGetBillsaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBillsaleCompleted(Me, New fvGetBillsaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
