' Client proxy that forwards point-of-sale queries and commands to a remote SOAP web service and
' returns the DataSet or String each remote operation produces. The operations follow a common
' shape. A blocking function packs its arguments into an object array for Invoke and casts the
' first returned value. A short Async overload forwards with no user state. A full Async overload
' lazily creates a cached completion callback and calls InvokeAsync. A private handler turns the
' framework's completion arguments into a typed Completed event, and callers must subscribe before
' the reply arrives or the result is dropped.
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
        ''' The SOAPAction URI and the request and response namespaces must match the service
        ''' contract exactly. With literal use and wrapped style, the four arguments are written as
        ''' child elements of one fvGetMPPAYshow element, each named after its parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMPPAYshow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMPPAYshow(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Vtyp As String) As System.Data.DataSet
            ' Invoke looks up this method's SOAP metadata by the name string, so the string must
            ' stay equal to the function's own name. It matches array elements to parameters by
            ' position, so the order must follow the signature. The call blocks until the reply
            ' arrives, and a SOAP fault surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("fvGetMPPAYshow", New Object() {sCons, DVn, Code, Vtyp})
            ' results(0) holds the operation's return value. The explicit CType throws
            ' InvalidCastException if the deserialized value is not a DataSet, while a Nothing
            ' reply stays Nothing instead of failing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, so the Completed event
        ''' cannot tell this call apart from other calls made the same way.
        ''' </summary>
        Public Overloads Sub fvGetMPPAYshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Vtyp As String)
            Me.fvGetMPPAYshowAsync(sCons, DVn, Code, Vtyp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetMPPAYshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Vtyp As String, ByVal userState As Object)
            ' The callback delegate is built only on the first asynchronous call of this operation
            ' and is then reused by every later call.
            If (Me.fvGetMPPAYshowOperationCompleted Is Nothing) Then
                Me.fvGetMPPAYshowOperationCompleted = AddressOf Me.OnfvGetMPPAYshowOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply is later delivered to the cached callback
            ' through the synchronization context captured when this call started, so in a UI
            ' application the handler runs on the starting thread. userState comes back unchanged
            ' in the event arguments, letting a caller match replies to requests.
            Me.InvokeAsync("fvGetMPPAYshow", New Object() {sCons, DVn, Code, Vtyp}, Me.fvGetMPPAYshowOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMPPAYshowOperationCompleted(ByVal arg As Object)
            ' fvGetMPPAYshowCompletedEvent is the backing delegate of the fvGetMPPAYshowCompleted
            ' event. When no handler is attached, the reply, including any error, is discarded
            ' without being read.
            If (Not (Me.fvGetMPPAYshowCompletedEvent) Is Nothing) Then
                ' The framework passes InvokeCompletedEventArgs to this callback, so the cast from
                ' Object holds. Results is the same array Invoke would return, and Error carries
                ' any fault or transport exception instead of it being thrown.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed over as they are, so the
                ' subscriber must check Error and Cancelled before reading the result.
                RaiseEvent fvGetMPPAYshowCompleted(Me, New fvGetMPPAYshowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding and same four parameters as fvGetMPPAYshow; only the operation name and
        ''' SOAPAction differ, so the two calls are not interchangeable even though their signatures
        ''' match.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMPBILLshow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMPBILLshow(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Vtyp As String) As System.Data.DataSet
            ' Example: fvGetMPBILLshow(conn, 12.0, code, vtyp) sends {conn, 12.0, code, vtyp}.
            ' Swapping Code and Vtyp in this array would still compile, since both are String, but
            ' the service would receive each value under the other's element name.
            Dim results() As Object = Me.Invoke("fvGetMPBILLshow", New Object() {sCons, DVn, Code, Vtyp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the four arguments unchanged with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub fvGetMPBILLshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Vtyp As String)
            Me.fvGetMPBILLshowAsync(sCons, DVn, Code, Vtyp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetMPBILLshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Vtyp As String, ByVal userState As Object)
            ' Each operation keeps its own callback field, so this delegate is created on the
            ' first asynchronous fvGetMPBILLshow call regardless of what other operations have
            ' done.
            If (Me.fvGetMPBILLshowOperationCompleted Is Nothing) Then
                Me.fvGetMPBILLshowOperationCompleted = AddressOf Me.OnfvGetMPBILLshowOperationCompleted
            End If
            ' The asynchronous path sends the same array as the blocking function, so a signature
            ' change has to be made in both places.
            Me.InvokeAsync("fvGetMPBILLshow", New Object() {sCons, DVn, Code, Vtyp}, Me.fvGetMPBILLshowOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMPBILLshowOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to fvGetMPBILLshowCompleted the reply is dropped here.
            If (Not (Me.fvGetMPBILLshowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fault in this call reaches the subscriber only through Error; it is not thrown
                ' from fvGetMPBILLshowAsync.
                RaiseEvent fvGetMPBILLshowCompleted(Me, New fvGetMPBILLshowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven parameters. bdt and comp are sent as plain strings with no conversion or
        ''' validation on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetHASHADJ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetHASHADJ(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bno As String, ByVal Vtyp As String, ByVal bdt As String, ByVal comp As String) As System.Data.DataSet
            ' The array is {sCons, DVn, Code, Bno, Vtyp, bdt, comp}, one element per parameter in
            ' signature order. DVn is serialized as xsd:double, so a value of 3 goes over the wire
            ' as the number 3.
            Dim results() As Object = Me.Invoke("fvGetHASHADJ", New Object() {sCons, DVn, Code, Bno, Vtyp, bdt, comp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards all seven arguments unchanged, plus Nothing for the user state.
        ''' </summary>
        Public Overloads Sub fvGetHASHADJAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bno As String, ByVal Vtyp As String, ByVal bdt As String, ByVal comp As String)
            Me.fvGetHASHADJAsync(sCons, DVn, Code, Bno, Vtyp, bdt, comp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetHASHADJAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bno As String, ByVal Vtyp As String, ByVal bdt As String, ByVal comp As String, ByVal userState As Object)
            ' Lazily creates and caches the completion callback for fvGetHASHADJ only.
            If (Me.fvGetHASHADJOperationCompleted Is Nothing) Then
                Me.fvGetHASHADJOperationCompleted = AddressOf Me.OnfvGetHASHADJOperationCompleted
            End If
            ' Sends exactly the same seven-element array as the blocking fvGetHASHADJ, so the two
            ' must be edited together.
            Me.InvokeAsync("fvGetHASHADJ", New Object() {sCons, DVn, Code, Bno, Vtyp, bdt, comp}, Me.fvGetHASHADJOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetHASHADJOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached at completion time,
            ' not at call time.
            If (Not (Me.fvGetHASHADJCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetHASHADJCompleted(Me, New fvGetHASHADJCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds Bc as an eighth parameter after comp. This is a separate remote operation from
        ''' fvGetHASHADJ, not an overload of it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetMHASHADJ", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetMHASHADJ(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bno As String, ByVal Vtyp As String, ByVal bdt As String, ByVal comp As String, ByVal Bc As String) As System.Data.DataSet
            ' Eight elements: {sCons, DVn, Code, Bno, Vtyp, bdt, comp, Bc}. Bc must stay last
            ' because it maps to the last parameter.
            Dim results() As Object = Me.Invoke("fvGetMHASHADJ", New Object() {sCons, DVn, Code, Bno, Vtyp, bdt, comp, Bc})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetMHASHADJAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bno As String, ByVal Vtyp As String, ByVal bdt As String, ByVal comp As String, ByVal Bc As String)
            ' Forwards all eight arguments with Nothing for the user state.
            Me.fvGetMHASHADJAsync(sCons, DVn, Code, Bno, Vtyp, bdt, comp, Bc, Nothing)
        End Sub
        
        Public Overloads Sub fvGetMHASHADJAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bno As String, ByVal Vtyp As String, ByVal bdt As String, ByVal comp As String, ByVal Bc As String, ByVal userState As Object)
            If (Me.fvGetMHASHADJOperationCompleted Is Nothing) Then
                Me.fvGetMHASHADJOperationCompleted = AddressOf Me.OnfvGetMHASHADJOperationCompleted
            End If
            ' Same eight-element order as the blocking call; the completion arrives through the
            ' cached fvGetMHASHADJ callback.
            Me.InvokeAsync("fvGetMHASHADJ", New Object() {sCons, DVn, Code, Bno, Vtyp, bdt, comp, Bc}, Me.fvGetMHASHADJOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetMHASHADJOperationCompleted(ByVal arg As Object)
            ' Replies with no attached handler are discarded here, errors included.
            If (Not (Me.fvGetMHASHADJCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetMHASHADJCompleted(Me, New fvGetMHASHADJCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two inputs only: the connection text and Code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBarcodedet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBarcodedet(ByVal sCons As String, ByVal Code As String) As System.Data.DataSet
            ' The client does no validation of Code; whatever value is given is sent to the
            ' service as it is, and the DataSet it builds is returned.
            Dim results() As Object = Me.Invoke("fvGetBarcodedet", New Object() {sCons, Code})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetBarcodedetAsync(ByVal sCons As String, ByVal Code As String)
            ' Passes Nothing as the user state.
            Me.fvGetBarcodedetAsync(sCons, Code, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBarcodedetAsync(ByVal sCons As String, ByVal Code As String, ByVal userState As Object)
            If (Me.fvGetBarcodedetOperationCompleted Is Nothing) Then
                Me.fvGetBarcodedetOperationCompleted = AddressOf Me.OnfvGetBarcodedetOperationCompleted
            End If
            ' Reply delivery follows the same captured-context path as the other asynchronous
            ' operations.
            Me.InvokeAsync("fvGetBarcodedet", New Object() {sCons, Code}, Me.fvGetBarcodedetOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBarcodedetOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBarcodedetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBarcodedetCompleted(Me, New fvGetBarcodedetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter order is sBillno, sType, sBrcod after the connection text, which
        ''' fsCancelPOSBill also uses for its first inputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBillHeadPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBillHeadPOS(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String) As System.Data.DataSet
            ' Four elements in signature order: {sCons, sBillno, sType, sBrcod}.
            Dim results() As Object = Me.Invoke("fvGetBillHeadPOS", New Object() {sCons, sBillno, sType, sBrcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetBillHeadPOSAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String)
            ' Forwards the four arguments with Nothing as the user state.
            Me.fvGetBillHeadPOSAsync(sCons, sBillno, sType, sBrcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBillHeadPOSAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal userState As Object)
            If (Me.fvGetBillHeadPOSOperationCompleted Is Nothing) Then
                Me.fvGetBillHeadPOSOperationCompleted = AddressOf Me.OnfvGetBillHeadPOSOperationCompleted
            End If
            ' userState is stored by the framework for this call and returned in the event, so
            ' callers can pass the bill number or any other object to identify the reply.
            Me.InvokeAsync("fvGetBillHeadPOS", New Object() {sCons, sBillno, sType, sBrcod}, Me.fvGetBillHeadPOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBillHeadPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBillHeadPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBillHeadPOSCompleted(Me, New fvGetBillHeadPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same two kinds of input as fvGetBarcodedet, but the second parameter is named
        ''' sCode here, and parameter names become element names in the request. The two operations
        ''' therefore send differently shaped messages even for the same values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBarcodesall", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBarcodesall(ByVal sCons As String, ByVal sCode As String) As System.Data.DataSet
            ' Two elements, {sCons, sCode}; results(0) is the DataSet the service returns.
            Dim results() As Object = Me.Invoke("fvGetBarcodesall", New Object() {sCons, sCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetBarcodesallAsync(ByVal sCons As String, ByVal sCode As String)
            ' Passes Nothing as the user state.
            Me.fvGetBarcodesallAsync(sCons, sCode, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBarcodesallAsync(ByVal sCons As String, ByVal sCode As String, ByVal userState As Object)
            If (Me.fvGetBarcodesallOperationCompleted Is Nothing) Then
                Me.fvGetBarcodesallOperationCompleted = AddressOf Me.OnfvGetBarcodesallOperationCompleted
            End If
            Me.InvokeAsync("fvGetBarcodesall", New Object() {sCons, sCode}, Me.fvGetBarcodesallOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBarcodesallOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBarcodesallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBarcodesallCompleted(Me, New fvGetBarcodesallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The connection text is named sConnStr here, not sCons. Because the name, not only the
        ''' position, appears in the request, renaming a parameter changes the message the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptCOMBObill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptCOMBObill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As System.Data.DataSet
            ' Typ is an Integer and is serialized as xsd:int. A caller holding a wider numeric
            ' value must convert it before the call, and VB throws OverflowException there if it
            ' does not fit.
            Dim results() As Object = Me.Invoke("fvRptCOMBObill", New Object() {sConnStr, Billno, Brcod, Typ})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRptCOMBObillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer)
            ' Forwards with Nothing as the user state.
            Me.fvRptCOMBObillAsync(sConnStr, Billno, Brcod, Typ, Nothing)
        End Sub
        
        Public Overloads Sub fvRptCOMBObillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal userState As Object)
            If (Me.fvRptCOMBObillOperationCompleted Is Nothing) Then
                Me.fvRptCOMBObillOperationCompleted = AddressOf Me.OnfvRptCOMBObillOperationCompleted
            End If
            ' Same four-element order as the blocking call: {sConnStr, Billno, Brcod, Typ}.
            Me.InvokeAsync("fvRptCOMBObill", New Object() {sConnStr, Billno, Brcod, Typ}, Me.fvRptCOMBObillOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptCOMBObillOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvRptCOMBObillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRptCOMBObillCompleted(Me, New fvRptCOMBObillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the bill number accompanies the connection text; unlike fvRptCOMBObill, no branch
        ''' or type is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvRptbillOFFERPOS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvRptbillOFFERPOS(ByVal sConnStr As String, ByVal Billno As String) As System.Data.DataSet
            ' Two elements, {sConnStr, Billno}.
            Dim results() As Object = Me.Invoke("fvRptbillOFFERPOS", New Object() {sConnStr, Billno})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvRptbillOFFERPOSAsync(ByVal sConnStr As String, ByVal Billno As String)
            ' Passes Nothing as the user state.
            Me.fvRptbillOFFERPOSAsync(sConnStr, Billno, Nothing)
        End Sub
        
        Public Overloads Sub fvRptbillOFFERPOSAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal userState As Object)
            If (Me.fvRptbillOFFERPOSOperationCompleted Is Nothing) Then
                Me.fvRptbillOFFERPOSOperationCompleted = AddressOf Me.OnfvRptbillOFFERPOSOperationCompleted
            End If
            Me.InvokeAsync("fvRptbillOFFERPOS", New Object() {sConnStr, Billno}, Me.fvRptbillOFFERPOSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvRptbillOFFERPOSOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvRptbillOFFERPOSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvRptbillOFFERPOSCompleted(Me, New fvRptbillOFFERPOSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the connection text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetfavgroup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetfavgroup(ByVal sCons As String) As System.Data.DataSet
            ' The single argument still goes in an array, because Invoke expects one element per
            ' parameter even when there is only one.
            Dim results() As Object = Me.Invoke("fvGetfavgroup", New Object() {sCons})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetfavgroupAsync(ByVal sCons As String)
            ' Passes Nothing as the user state.
            Me.fvGetfavgroupAsync(sCons, Nothing)
        End Sub
        
        Public Overloads Sub fvGetfavgroupAsync(ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetfavgroupOperationCompleted Is Nothing) Then
                Me.fvGetfavgroupOperationCompleted = AddressOf Me.OnfvGetfavgroupOperationCompleted
            End If
            Me.InvokeAsync("fvGetfavgroup", New Object() {sCons}, Me.fvGetfavgroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetfavgroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetfavgroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetfavgroupCompleted(Me, New fvGetfavgroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' slno comes before sCons here, the reverse of the other operations' habit of putting the
        ''' connection text first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetfavitems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetfavitems(ByVal slno As Integer, ByVal sCons As String) As System.Data.DataSet
            ' Example: fvGetfavitems(3, conn) sends {3, conn}. Swapping the two would put a String
            ' where the contract expects an integer.
            Dim results() As Object = Me.Invoke("fvGetfavitems", New Object() {slno, sCons})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetfavitemsAsync(ByVal slno As Integer, ByVal sCons As String)
            ' Forwards slno and sCons in the same order, with Nothing as the user state.
            Me.fvGetfavitemsAsync(slno, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fvGetfavitemsAsync(ByVal slno As Integer, ByVal sCons As String, ByVal userState As Object)
            If (Me.fvGetfavitemsOperationCompleted Is Nothing) Then
                Me.fvGetfavitemsOperationCompleted = AddressOf Me.OnfvGetfavitemsOperationCompleted
            End If
            ' Keeps the same slno-first order as the blocking call.
            Me.InvokeAsync("fvGetfavitems", New Object() {slno, sCons}, Me.fvGetfavitemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetfavitemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetfavitemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetfavitemsCompleted(Me, New fvGetfavitemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' couid is a Double and is sent without rounding, so 7 goes out as 7 and a fractional
        ''' value goes out unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCounterSummary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCounterSummary(ByVal sConnStr As String, ByVal USR As String, ByVal couid As Double) As System.Data.DataSet
            ' Three elements, {sConnStr, USR, couid}.
            Dim results() As Object = Me.Invoke("fvGetCounterSummary", New Object() {sConnStr, USR, couid})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetCounterSummaryAsync(ByVal sConnStr As String, ByVal USR As String, ByVal couid As Double)
            ' Passes Nothing as the user state.
            Me.fvGetCounterSummaryAsync(sConnStr, USR, couid, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCounterSummaryAsync(ByVal sConnStr As String, ByVal USR As String, ByVal couid As Double, ByVal userState As Object)
            If (Me.fvGetCounterSummaryOperationCompleted Is Nothing) Then
                Me.fvGetCounterSummaryOperationCompleted = AddressOf Me.OnfvGetCounterSummaryOperationCompleted
            End If
            ' Same three-element order as the blocking call.
            Me.InvokeAsync("fvGetCounterSummary", New Object() {sConnStr, USR, couid}, Me.fvGetCounterSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCounterSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCounterSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetCounterSummaryCompleted(Me, New fvGetCounterSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Inputs are only the connection text and USR, with no counter identifier, unlike
        ''' fvGetCounterSummary.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetCounterOpen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetCounterOpen(ByVal sConnStr As String, ByVal USR As String) As System.Data.DataSet
            ' Two elements, {sConnStr, USR}.
            Dim results() As Object = Me.Invoke("fvGetCounterOpen", New Object() {sConnStr, USR})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetCounterOpenAsync(ByVal sConnStr As String, ByVal USR As String)
            ' Passes Nothing as the user state.
            Me.fvGetCounterOpenAsync(sConnStr, USR, Nothing)
        End Sub
        
        Public Overloads Sub fvGetCounterOpenAsync(ByVal sConnStr As String, ByVal USR As String, ByVal userState As Object)
            If (Me.fvGetCounterOpenOperationCompleted Is Nothing) Then
                Me.fvGetCounterOpenOperationCompleted = AddressOf Me.OnfvGetCounterOpenOperationCompleted
            End If
            ' The reply is delivered through the cached fvGetCounterOpen callback.
            Me.InvokeAsync("fvGetCounterOpen", New Object() {sConnStr, USR}, Me.fvGetCounterOpenOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetCounterOpenOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetCounterOpenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetCounterOpenCompleted(Me, New fvGetCounterOpenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations here, this one returns a String rather than a DataSet, and
        ''' it takes seven inputs including SUser and DSalid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsCancelPOSBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsCancelPOSBill(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String) As String
            ' Seven elements in signature order: {sCons, sBillno, sTyp, sBrcod, SUser, DSalid,
            ' sBdt}. The parameter is sTyp here where fvGetBillHeadPOS uses sType, so the two
            ' requests name that element differently.
            Dim results() As Object = Me.Invoke("fsCancelPOSBill", New Object() {sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt})
            ' CType to String leaves a Nothing reply as Nothing, so callers checking the returned
            ' message must handle Nothing as well as text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Matches the seven parameters of the blocking fsCancelPOSBill, with DSalid as the only
        ''' non-String argument.
        ''' </summary>
        Public Overloads Sub fsCancelPOSBillAsync(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String)
            ' Forwards to the overload that also takes a user state, passing Nothing, as the other
            ' short Async overloads do.
            Me.fsCancelPOSBillAsync(sCons, sBillno, sTyp, sBrcod, SUser, DSalid, sBdt, Nothing)
        End Sub
        
    End Class
    
End Namespace
