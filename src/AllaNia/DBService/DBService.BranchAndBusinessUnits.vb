' Forwards branch, business-unit and related lookup and update calls to a remote SOAP web service,
' as one slice of the DBService proxy class. Each operation has three parts: a blocking function
' that calls Invoke and casts the first result, two async overloads that call InvokeAsync, and a
' private handler that turns the completion into a public event. The async path keeps
' per-operation state in a delegate field, filled on first use and reused afterwards, and in the
' event's backing field, which tells whether anyone is listening. For every operation, the name
' string, the argument array order and the method signature must agree, because the base class
' looks up parameter metadata by that name.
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
        ''' Document/literal wrapped binding. The request body is one element in the given
        ''' namespace, named after the operation. It holds each parameter as a child element in
        ''' declaration order. The SOAPAction header carries the first string, so the service side
        ''' must expect exactly that value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDocument", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocument(ByVal filename As String, ByVal Username As String, ByVal Pwd As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Invoke blocks until the reply arrives and serializes the array positionally against
            ' this function's parameters. On a SOAP fault or a transport failure it throws instead
            ' of returning. The string must stay equal to this function's name, since Invoke finds
            ' the method metadata by it.
            Dim results() As Object = Me.Invoke("GetDocument", New Object() {filename, Username, Pwd})
            ' Index 0 holds the return value. The base64Binary mapping means the reply's text has
            ' already been decoded into raw bytes by the time it is cast here. If the reply
            ' carries no value, the cast passes Nothing through rather than an empty array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as user state. Completions of overlapping calls
        ''' started this way carry no state that tells them apart.
        ''' </summary>
        Public Overloads Sub GetDocumentAsync(ByVal filename As String, ByVal Username As String, ByVal Pwd As String)
            Me.GetDocumentAsync(filename, Username, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking and returns at once. The result comes back only through
        ''' the GetDocumentCompleted event, which the handler below raises. userState travels
        ''' unchanged into that event's arguments, and it is also the key that CancelAsync takes to
        ''' cancel this particular call.
        ''' </summary>
        Public Overloads Sub GetDocumentAsync(ByVal filename As String, ByVal Username As String, ByVal Pwd As String, ByVal userState As Object)
            ' Binds the completion delegate lazily, once per proxy instance. Every later async
            ' call then reuses the same delegate instead of creating a new one.
            If (Me.GetDocumentOperationCompleted Is Nothing) Then
                Me.GetDocumentOperationCompleted = AddressOf Me.OnGetDocumentOperationCompleted
            End If
            ' Uses the same operation name as the blocking version. InvokeAsync reads the
            ' parameter layout from that method, so the array must match its signature element for
            ' element.
            Me.InvokeAsync("GetDocument", New Object() {filename, Username, Pwd}, Me.GetDocumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion from the base class with arg typed as Object. InvokeAsync
        ''' supplies an InvokeCompletedEventArgs, which is why the cast below holds.
        ''' </summary>
        Private Sub OnGetDocumentOperationCompleted(ByVal arg As Object)
            ' Checks the event's implicit backing field so that no event arguments are built when
            ' no handler is attached. An unobserved call therefore ends silently, even when it
            ' failed.
            If (Not (Me.GetDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied as they are. A failure
                ' arrives in Error rather than as an exception, so handlers must check Error and
                ' Cancelled before reading any result.
                RaiseEvent GetDocumentCompleted(Me, New GetDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding with its own SOAPAction. This operation takes only
        ''' credentials and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsGetCs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsGetCs(ByVal Username As String, ByVal Pwd As String) As String
            ' Values map to elements by position. Swapping the array to Pwd, Username would send
            ' each value under the other parameter's element name.
            Dim results() As Object = Me.Invoke("fsGetCs", New Object() {Username, Pwd})
            ' A reply with no string value yields Nothing here, so callers cannot assume a
            ' non-null result.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fsGetCsAsync(ByVal Username As String, ByVal Pwd As String)
            ' Delegates with a Nothing user state, just like the other short async overloads.
            Me.fsGetCsAsync(Username, Pwd, Nothing)
        End Sub
        
        Public Overloads Sub fsGetCsAsync(ByVal Username As String, ByVal Pwd As String, ByVal userState As Object)
            ' Fills the completion delegate on the first async call only. Later calls on the same
            ' instance reuse it.
            If (Me.fsGetCsOperationCompleted Is Nothing) Then
                Me.fsGetCsOperationCompleted = AddressOf Me.OnfsGetCsOperationCompleted
            End If
            ' The operation name and the two-element array must track the blocking fsGetCs
            ' signature exactly.
            Me.InvokeAsync("fsGetCs", New Object() {Username, Pwd}, Me.fsGetCsOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsGetCsOperationCompleted(ByVal arg As Object)
            ' Raises fsGetCsCompleted only when a handler is attached; otherwise the outcome,
            ' including any error, is dropped.
            If (Not (Me.fsGetCsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsGetCsCompleted(Me, New fsGetCsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet that the XML serializer rebuilds on the client from the schema and
        ''' data in the reply. Its tables and columns are whatever the service sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBrmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBrmas(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' sConnStr goes out as the first child element and sCode as the second, both as
            ' strings.
            Dim results() As Object = Me.Invoke("fvGetBrmas", New Object() {sConnStr, sCode})
            ' The cast fails at run time if index 0 holds anything other than a DataSet or
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetBrmasAsync(ByVal sConnStr As String, ByVal sCode As String)
            Me.fvGetBrmasAsync(sConnStr, sCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in fvGetBrmasCompletedEventArgs, so it can be used to match this
        ''' request to its completion.
        ''' </summary>
        Public Overloads Sub fvGetBrmasAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            If (Me.fvGetBrmasOperationCompleted Is Nothing) Then
                Me.fvGetBrmasOperationCompleted = AddressOf Me.OnfvGetBrmasOperationCompleted
            End If
            ' The name must match fvGetBrmas, because the argument layout is read from that
            ' method.
            Me.InvokeAsync("fvGetBrmas", New Object() {sConnStr, sCode}, Me.fvGetBrmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBrmasOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is not forwarded anywhere.
            If (Not (Me.fvGetBrmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBrmasCompleted(Me, New fvGetBrmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the neighbouring lookups, sCode is an Integer here and goes on the wire as an
        ''' integer element. The async overloads take an Integer too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBunit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBunit(ByVal sConnStr As String, ByVal sCode As Integer) As System.Data.DataSet
            ' The array holds a boxed Integer, for example {conn, 5} for fvGetBunit(conn, 5),
            ' serialized as a number rather than text.
            Dim results() As Object = Me.Invoke("fvGetBunit", New Object() {sConnStr, sCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetBunitAsync(ByVal sConnStr As String, ByVal sCode As Integer)
            ' Example: fvGetBunitAsync(conn, 5) forwards to the next overload with userState
            ' Nothing.
            Me.fvGetBunitAsync(sConnStr, sCode, Nothing)
        End Sub
        
        Public Overloads Sub fvGetBunitAsync(ByVal sConnStr As String, ByVal sCode As Integer, ByVal userState As Object)
            ' On that first call the delegate field is still empty and is bound here. A second
            ' call finds it set and skips this step.
            If (Me.fvGetBunitOperationCompleted Is Nothing) Then
                Me.fvGetBunitOperationCompleted = AddressOf Me.OnfvGetBunitOperationCompleted
            End If
            ' The call then returns immediately. Later, OnfvGetBunitOperationCompleted receives
            ' the outcome and raises fvGetBunitCompleted with Results, Error, Cancelled and a
            ' Nothing UserState.
            Me.InvokeAsync("fvGetBunit", New Object() {sConnStr, sCode}, Me.fvGetBunitOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetBunitOperationCompleted(ByVal arg As Object)
            ' Without a handler, the fvGetBunit result is discarded after an asynchronous call.
            If (Not (Me.fvGetBunitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBunitCompleted(Me, New fvGetBunitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another string-keyed lookup returning a DataSet, with the same two-parameter shape as
        ''' fvGetBrmas but a different SOAPAction and element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetNarmas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetNarmas(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' The name string must match the method name exactly, including its capitalisation,
            ' because the metadata lookup uses it.
            Dim results() As Object = Me.Invoke("fvGetNarmas", New Object() {sConnStr, sCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetNarmasAsync(ByVal sConnStr As String, ByVal sCode As String)
            Me.fvGetNarmasAsync(sConnStr, sCode, Nothing)
        End Sub
        
        Public Overloads Sub fvGetNarmasAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' Lazy one-time binding of this operation's completion delegate.
            If (Me.fvGetNarmasOperationCompleted Is Nothing) Then
                Me.fvGetNarmasOperationCompleted = AddressOf Me.OnfvGetNarmasOperationCompleted
            End If
            ' Passes the two arguments in declaration order along with the cached delegate.
            Me.InvokeAsync("fvGetNarmas", New Object() {sConnStr, sCode}, Me.fvGetNarmasOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetNarmasOperationCompleted(ByVal arg As Object)
            ' Forwards to fvGetNarmasCompleted only if it has subscribers.
            If (Not (Me.fvGetNarmasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetNarmasCompleted(Me, New fvGetNarmasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' String-keyed DataSet lookup. The mixed-case name fvGet_PROFIT appears in the SOAPAction,
        ''' in the Invoke string and as the method name, and all three are kept identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGet_PROFIT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGet_PROFIT(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' Renaming the function without changing this string would make Invoke fail to find
            ' the method.
            Dim results() As Object = Me.Invoke("fvGet_PROFIT", New Object() {sConnStr, sCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGet_PROFITAsync(ByVal sConnStr As String, ByVal sCode As String)
            Me.fvGet_PROFITAsync(sConnStr, sCode, Nothing)
        End Sub
        
        Public Overloads Sub fvGet_PROFITAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' The delegate is bound on the first async call of this operation only.
            If (Me.fvGet_PROFITOperationCompleted Is Nothing) Then
                Me.fvGet_PROFITOperationCompleted = AddressOf Me.OnfvGet_PROFITOperationCompleted
            End If
            ' The same mixed-case name is repeated for the async path.
            Me.InvokeAsync("fvGet_PROFIT", New Object() {sConnStr, sCode}, Me.fvGet_PROFITOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGet_PROFITOperationCompleted(ByVal arg As Object)
            ' No subscriber means the fvGet_PROFIT completion is silently ignored.
            If (Not (Me.fvGet_PROFITCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGet_PROFITCompleted(Me, New fvGet_PROFITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the other string-keyed lookups. Here the name is written fvGET_CHE, with
        ''' an upper-case GET, everywhere it appears.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGET_CHE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGET_CHE(ByVal sConnStr As String, ByVal sCode As String) As System.Data.DataSet
            ' The string must keep that exact spelling to match the method.
            Dim results() As Object = Me.Invoke("fvGET_CHE", New Object() {sConnStr, sCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGET_CHEAsync(ByVal sConnStr As String, ByVal sCode As String)
            Me.fvGET_CHEAsync(sConnStr, sCode, Nothing)
        End Sub
        
        Public Overloads Sub fvGET_CHEAsync(ByVal sConnStr As String, ByVal sCode As String, ByVal userState As Object)
            ' One-time lazy binding of the completion delegate for this operation.
            If (Me.fvGET_CHEOperationCompleted Is Nothing) Then
                Me.fvGET_CHEOperationCompleted = AddressOf Me.OnfvGET_CHEOperationCompleted
            End If
            ' The argument array mirrors the blocking call's two parameters.
            Me.InvokeAsync("fvGET_CHE", New Object() {sConnStr, sCode}, Me.fvGET_CHEOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGET_CHEOperationCompleted(ByVal arg As Object)
            ' Raises fvGET_CHECompleted only when something listens.
            If (Not (Me.fvGET_CHECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGET_CHECompleted(Me, New fvGET_CHECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five typed parameters: Vn goes out as a double and Sn as an integer. The Boolean result
        ''' is whatever the service returns for the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbDeleteHashcol", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbDeleteHashcol(ByVal sConnStr As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer) As Boolean
            ' Example: fbDeleteHashcol(conn, "X", 12, "C", 3) widens 12 to Double at the call
            ' site. The array sent is {conn, "X", 12.0, "C", 3}, in that order.
            Dim results() As Object = Me.Invoke("fbDeleteHashcol", New Object() {sConnStr, Vtyp, Vn, Comp, Sn})
            ' CType of Nothing to Boolean gives False, so a reply without a value reads the same
            ' as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbDeleteHashcolAsync(ByVal sConnStr As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer)
            Me.fbDeleteHashcolAsync(sConnStr, Vtyp, Vn, Comp, Sn, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes sixth, after the five service arguments, and is not sent to the service.
        ''' </summary>
        Public Overloads Sub fbDeleteHashcolAsync(ByVal sConnStr As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal userState As Object)
            If (Me.fbDeleteHashcolOperationCompleted Is Nothing) Then
                Me.fbDeleteHashcolOperationCompleted = AddressOf Me.OnfbDeleteHashcolOperationCompleted
            End If
            ' The array must list all five service arguments in the same order as the blocking
            ' overload.
            Me.InvokeAsync("fbDeleteHashcol", New Object() {sConnStr, Vtyp, Vn, Comp, Sn}, Me.fbDeleteHashcolOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbDeleteHashcolOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the Boolean outcome and any error are lost.
            If (Not (Me.fbDeleteHashcolCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbDeleteHashcolCompleted(Me, New fbDeleteHashcolCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six parameters, two of them credentials, with Editdata sent as an integer. The reply is
        ''' a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddBranchXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddBranchXML(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The order Ts, sCons, Editdata, Code, wusr, wpwd fixes which element each value lands
            ' in.
            Dim results() As Object = Me.Invoke("fbAddBranchXML", New Object() {Ts, sCons, Editdata, Code, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddBranchXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddBranchXMLAsync(Ts, sCons, Editdata, Code, wusr, wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState follows the six service arguments and is handed back only through the
        ''' completion event.
        ''' </summary>
        Public Overloads Sub fbAddBranchXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            If (Me.fbAddBranchXMLOperationCompleted Is Nothing) Then
                Me.fbAddBranchXMLOperationCompleted = AddressOf Me.OnfbAddBranchXMLOperationCompleted
            End If
            ' The same six-element array as the blocking call, plus the cached delegate and
            ' userState.
            Me.InvokeAsync("fbAddBranchXML", New Object() {Ts, sCons, Editdata, Code, wusr, wpwd}, Me.fbAddBranchXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddBranchXMLOperationCompleted(ByVal arg As Object)
            ' Forwards to fbAddBranchXMLCompleted only if it has subscribers.
            If (Not (Me.fbAddBranchXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddBranchXMLCompleted(Me, New fbAddBranchXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identical parameter list and return type to fbAddBranchXML, but a separate SOAPAction
        ''' and element name. An edit to one of the two does not carry over to the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddSUPMASXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddSUPMASXML(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String) As String
            ' The name string here is fbAddSUPMASXML, not fbAddBranchXML. Copying one block into
            ' the other must update every occurrence.
            Dim results() As Object = Me.Invoke("fbAddSUPMASXML", New Object() {Ts, sCons, Editdata, Code, wusr, wpwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddSUPMASXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String)
            Me.fbAddSUPMASXMLAsync(Ts, sCons, Editdata, Code, wusr, wpwd, Nothing)
        End Sub
        
        Public Overloads Sub fbAddSUPMASXMLAsync(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazy binding of this operation's own delegate field, separate from the
            ' fbAddBranchXML one.
            If (Me.fbAddSUPMASXMLOperationCompleted Is Nothing) Then
                Me.fbAddSUPMASXMLOperationCompleted = AddressOf Me.OnfbAddSUPMASXMLOperationCompleted
            End If
            ' Sends the six arguments in declaration order.
            Me.InvokeAsync("fbAddSUPMASXML", New Object() {Ts, sCons, Editdata, Code, wusr, wpwd}, Me.fbAddSUPMASXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddSUPMASXMLOperationCompleted(ByVal arg As Object)
            ' Raises fbAddSUPMASXMLCompleted only when a handler is attached.
            If (Not (Me.fbAddSUPMASXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddSUPMASXMLCompleted(Me, New fbAddSUPMASXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings in, Boolean out. A missing result casts to False, as with fbDeleteHashcol.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddBranch(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' Ts is sent first and sCons second.
            Dim results() As Object = Me.Invoke("fbAddBranch", New Object() {Ts, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddBranchAsync(ByVal Ts As String, ByVal sCons As String)
            Me.fbAddBranchAsync(Ts, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbAddBranchAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            ' Binds the delegate on the first async call and reuses it afterwards.
            If (Me.fbAddBranchOperationCompleted Is Nothing) Then
                Me.fbAddBranchOperationCompleted = AddressOf Me.OnfbAddBranchOperationCompleted
            End If
            ' The array matches the two-parameter fbAddBranch signature.
            Me.InvokeAsync("fbAddBranch", New Object() {Ts, sCons}, Me.fbAddBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddBranchOperationCompleted(ByVal arg As Object)
            ' Unobserved completions are dropped.
            If (Not (Me.fbAddBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddBranchCompleted(Me, New fbAddBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two-string, Boolean shape as fbAddBranch, with its own action and element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddBUnit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddBUnit(ByVal Ts As String, ByVal sCons As String) As Boolean
            ' The name must equal fbAddBUnit exactly, including the upper-case U.
            Dim results() As Object = Me.Invoke("fbAddBUnit", New Object() {Ts, sCons})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub fbAddBUnitAsync(ByVal Ts As String, ByVal sCons As String)
            Me.fbAddBUnitAsync(Ts, sCons, Nothing)
        End Sub
        
        Public Overloads Sub fbAddBUnitAsync(ByVal Ts As String, ByVal sCons As String, ByVal userState As Object)
            ' One-time binding of this operation's completion delegate.
            If (Me.fbAddBUnitOperationCompleted Is Nothing) Then
                Me.fbAddBUnitOperationCompleted = AddressOf Me.OnfbAddBUnitOperationCompleted
            End If
            ' Passes Ts and sCons in declaration order.
            Me.InvokeAsync("fbAddBUnit", New Object() {Ts, sCons}, Me.fbAddBUnitOperationCompleted, userState)
        End Sub
        
        Private Sub OnfbAddBUnitOperationCompleted(ByVal arg As Object)
            ' Raises fbAddBUnitCompleted only if subscribed.
            If (Not (Me.fbAddBUnitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddBUnitCompleted(Me, New fbAddBUnitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five parameters returning a DataSet. DVn goes out as a double, and the others go out as
        ''' strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPPAYshow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPPAYshow(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String) As System.Data.DataSet
            ' Order is sCons, DVn, Code, Bc, Vtyp. A Double at position 1 is required for DVn's
            ' element.
            Dim results() As Object = Me.Invoke("fvGetPPAYshow", New Object() {sCons, DVn, Code, Bc, Vtyp})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetPPAYshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String)
            Me.fvGetPPAYshowAsync(sCons, DVn, Code, Bc, Vtyp, Nothing)
        End Sub
        
        Public Overloads Sub fvGetPPAYshowAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByVal userState As Object)
            ' Lazy binding of the delegate shared by all async calls of this operation on this
            ' instance.
            If (Me.fvGetPPAYshowOperationCompleted Is Nothing) Then
                Me.fvGetPPAYshowOperationCompleted = AddressOf Me.OnfvGetPPAYshowOperationCompleted
            End If
            ' userState is not part of the array and never reaches the service.
            Me.InvokeAsync("fvGetPPAYshow", New Object() {sCons, DVn, Code, Bc, Vtyp}, Me.fvGetPPAYshowOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPPAYshowOperationCompleted(ByVal arg As Object)
            ' Forwards to fvGetPPAYshowCompleted only when a handler exists.
            If (Not (Me.fvGetPPAYshowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPPAYshowCompleted(Me, New fvGetPPAYshowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes fvGetPPAYshow's five parameters plus Wusr and Wpwd appended at the end, and is a
        ''' separate service operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPPAYshowku", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPPAYshowku(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The credentials occupy positions 5 and 6. Inserting a new parameter earlier would
            ' shift which element each value lands in.
            Dim results() As Object = Me.Invoke("fvGetPPAYshowku", New Object() {sCons, DVn, Code, Bc, Vtyp, Wusr, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetPPAYshowkuAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByVal Wusr As String, ByVal Wpwd As String)
            Me.fvGetPPAYshowkuAsync(sCons, DVn, Code, Bc, Vtyp, Wusr, Wpwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes eighth, after the seven service arguments.
        ''' </summary>
        Public Overloads Sub fvGetPPAYshowkuAsync(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            If (Me.fvGetPPAYshowkuOperationCompleted Is Nothing) Then
                Me.fvGetPPAYshowkuOperationCompleted = AddressOf Me.OnfvGetPPAYshowkuOperationCompleted
            End If
            ' The array must stay in step with the seven-parameter blocking signature.
            Me.InvokeAsync("fvGetPPAYshowku", New Object() {sCons, DVn, Code, Bc, Vtyp, Wusr, Wpwd}, Me.fvGetPPAYshowkuOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetPPAYshowkuOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the DataSet result and any error from this call are discarded.
            If (Not (Me.fvGetPPAYshowkuCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetPPAYshowkuCompleted(Me, New fvGetPPAYshowkuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
