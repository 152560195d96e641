' Exposes remote SOAP operations of the DBService proxy as ordinary methods, each giving back a
' DataSet, a String or a Double produced by the server. Every operation except fbAddREORD follows
' one path in three parts: a blocking function passes its arguments to the inherited Invoke and
' casts the first result, an Async overload pair passes the same array to InvokeAsync, and a
' private completion handler turns the library's InvokeCompletedEventArgs into a typed completed
' event. Each operation keeps its own cached completion delegate in a field of the class, created
' on the first async call. The name string given to Invoke and InvokeAsync must match the
' decorated method's name, because the base class finds the SOAP metadata by that name.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDetSalReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDetSalReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' Invoke finds the SOAP metadata for the method named "fvGetDetSalReg" on this class,
            ' writes the array elements in order as children of the wrapped request element, posts
            ' to the proxy's Url and blocks until the reply is parsed. A SOAP fault from the
            ' server surfaces here as a SoapException, and transport failures surface as a
            ' WebException. The array order must follow the signature, so a parameter added or
            ' reordered in one place must change in the other too.
            Dim results() As Object = Me.Invoke("fvGetDetSalReg", New Object() {Sc, Dtfr, Dtto, Brcod})
            ' results(0) holds the deserialized return element; later slots would carry ByRef
            ' parameters, which none of these operations declare. The cast is a reference
            ' conversion, so a reply without the element yields Nothing rather than an empty
            ' DataSet, and callers should check for that before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDetSalRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            ' Passing Nothing as userState suits a single call in flight; a caller running several
            ' fvGetDetSalReg requests at once uses the other overload with a distinct state object
            ' so each completed event can be matched to its request.
            Me.fvGetDetSalRegAsync(Sc, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDetSalRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            ' The callback delegate is built once per proxy instance and kept in this field, so
            ' later async calls reuse it rather than allocating a new one; the Is Nothing test is
            ' what makes only the first call create it.
            If (Me.fvGetDetSalRegOperationCompleted Is Nothing) Then
                Me.fvGetDetSalRegOperationCompleted = AddressOf Me.OnfvGetDetSalRegOperationCompleted
            End If
            ' InvokeAsync returns at once and the request runs in the background. The completion
            ' callback is posted through the synchronization context current at this call, so a
            ' call started on a Windows Forms UI thread raises its event on that thread. userState
            ' comes back unchanged in the event args and is the key CancelAsync takes to abandon
            ' this call.
            Me.InvokeAsync("fvGetDetSalReg", New Object() {Sc, Dtfr, Dtto, Brcod}, Me.fvGetDetSalRegOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async fvGetDetSalReg call ends, whether it succeeded, failed or was
        ''' cancelled; a fault does not throw here but travels in invokeArgs.Error for the handler
        ''' to inspect.
        ''' </summary>
        Private Sub OnfvGetDetSalRegOperationCompleted(ByVal arg As Object)
            ' fvGetDetSalRegCompletedEvent is the hidden backing field Visual Basic creates for
            ' the fvGetDetSalRegCompleted event, so testing it skips the cast and the args
            ' allocation when no handler is attached.
            If (Not (Me.fvGetDetSalRegCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for every call started through fvGetDetSalRegAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own args
                ' type so handlers get a typed result instead of an Object array.
                RaiseEvent fvGetDetSalRegCompleted(Me, New fvGetDetSalRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDetSretReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDetSretReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' Sends the same four strings in the same order as fvGetDetSalReg; only the operation
            ' name differs, so the string here, the SOAP action above and the method name must
            ' stay the same word.
            Dim results() As Object = Me.Invoke("fvGetDetSretReg", New Object() {Sc, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDetSretRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            ' Delegates with a Nothing state, the same single-call form as the other
            ' parameterless-state overloads.
            Me.fvGetDetSretRegAsync(Sc, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDetSretRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            ' Uses its own cached field rather than sharing one with fvGetDetSalReg, because the
            ' completion handler decides which typed event to raise.
            If (Me.fvGetDetSretRegOperationCompleted Is Nothing) Then
                Me.fvGetDetSretRegOperationCompleted = AddressOf Me.OnfvGetDetSretRegOperationCompleted
            End If
            ' The request array mirrors the blocking call exactly; a change to fvGetDetSretReg's
            ' parameters has to be made in both arrays.
            Me.InvokeAsync("fvGetDetSretReg", New Object() {Sc, Dtfr, Dtto, Brcod}, Me.fvGetDetSretRegOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDetSretRegOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached to fvGetDetSretRegCompleted.
            If (Not (Me.fvGetDetSretRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results in fvGetDetSretRegCompletedEventArgs so a handler reads a
                ' typed result.
                RaiseEvent fvGetDetSretRegCompleted(Me, New fvGetDetSretRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsDeleteLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsDeleteLPO(ByVal sc As String, ByVal xs As String) As String
            ' Returns a String rather than a DataSet; the proxy passes it through untouched, so
            ' any status text it carries is for the caller to interpret, while server faults still
            ' arrive as exceptions.
            Dim results() As Object = Me.Invoke("fsDeleteLPO", New Object() {sc, xs})
            ' A missing return element gives Nothing here, not an empty string, so callers
            ' comparing the text should allow for both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsDeleteLPOAsync(ByVal sc As String, ByVal xs As String)
            ' Single-call form with a Nothing state.
            Me.fsDeleteLPOAsync(sc, xs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsDeleteLPOAsync(ByVal sc As String, ByVal xs As String, ByVal userState As Object)
            ' Caches the callback for fsDeleteLPO on the first async call.
            If (Me.fsDeleteLPOOperationCompleted Is Nothing) Then
                Me.fsDeleteLPOOperationCompleted = AddressOf Me.OnfsDeleteLPOOperationCompleted
            End If
            ' Carries sc and xs in the same order as the blocking call; the String result later
            ' arrives through fsDeleteLPOCompleted instead of a return value.
            Me.InvokeAsync("fsDeleteLPO", New Object() {sc, xs}, Me.fsDeleteLPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsDeleteLPOOperationCompleted(ByVal arg As Object)
            ' No args object is built unless fsDeleteLPOCompleted has a handler.
            If (Not (Me.fsDeleteLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsDeleteLPOCompleted(Me, New fsDeleteLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDelLPO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDelLPO(ByVal SC As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Opt As String) As System.Data.DataSet
            ' Unlike the register calls this takes only an end value, Dtto, plus Code and Opt, all
            ' as strings, so the client does no parsing or checking of them; the array order SC,
            ' Dtto, Brcod, Code, Opt must match the signature.
            Dim results() As Object = Me.Invoke("fvGetDelLPO", New Object() {SC, Dtto, Brcod, Code, Opt})
            ' Cast as in the other DataSet calls, with Nothing on a missing element.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDelLPOAsync(ByVal SC As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Opt As String)
            ' Single-call form with a Nothing state.
            Me.fvGetDelLPOAsync(SC, Dtto, Brcod, Code, Opt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDelLPOAsync(ByVal SC As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Opt As String, ByVal userState As Object)
            ' Caches the callback for fvGetDelLPO on first use.
            If (Me.fvGetDelLPOOperationCompleted Is Nothing) Then
                Me.fvGetDelLPOOperationCompleted = AddressOf Me.OnfvGetDelLPOOperationCompleted
            End If
            ' Sends the same five values as the blocking call, in the same order.
            Me.InvokeAsync("fvGetDelLPO", New Object() {SC, Dtto, Brcod, Code, Opt}, Me.fvGetDelLPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDelLPOOperationCompleted(ByVal arg As Object)
            ' Raises nothing when fvGetDelLPOCompleted has no handler.
            If (Not (Me.fvGetDelLPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDelLPOCompleted(Me, New fvGetDelLPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fsDeleteIndentDet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fsDeleteIndentDet(ByVal sc As String, ByVal xs As String) As String
            ' Same two-string shape and String return as fsDeleteLPO, under its own operation
            ' name.
            Dim results() As Object = Me.Invoke("fsDeleteIndentDet", New Object() {sc, xs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fsDeleteIndentDetAsync(ByVal sc As String, ByVal xs As String)
            ' Single-call form with a Nothing state.
            Me.fsDeleteIndentDetAsync(sc, xs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fsDeleteIndentDetAsync(ByVal sc As String, ByVal xs As String, ByVal userState As Object)
            ' Caches the callback for fsDeleteIndentDet on first use.
            If (Me.fsDeleteIndentDetOperationCompleted Is Nothing) Then
                Me.fsDeleteIndentDetOperationCompleted = AddressOf Me.OnfsDeleteIndentDetOperationCompleted
            End If
            ' The String result reaches the caller only through fsDeleteIndentDetCompleted.
            Me.InvokeAsync("fsDeleteIndentDet", New Object() {sc, xs}, Me.fsDeleteIndentDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnfsDeleteIndentDetOperationCompleted(ByVal arg As Object)
            ' Skips the cast when fsDeleteIndentDetCompleted has no handler.
            If (Not (Me.fsDeleteIndentDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fsDeleteIndentDetCompleted(Me, New fsDeleteIndentDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDelIndent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDelIndent(ByVal SC As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Opt As String) As System.Data.DataSet
            ' Same five-string shape as fvGetDelLPO; both operations are kept separate only by
            ' their names.
            Dim results() As Object = Me.Invoke("fvGetDelIndent", New Object() {SC, Dtto, Brcod, Code, Opt})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDelIndentAsync(ByVal SC As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Opt As String)
            ' Single-call form with a Nothing state.
            Me.fvGetDelIndentAsync(SC, Dtto, Brcod, Code, Opt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDelIndentAsync(ByVal SC As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Opt As String, ByVal userState As Object)
            ' Caches the callback for fvGetDelIndent on first use.
            If (Me.fvGetDelIndentOperationCompleted Is Nothing) Then
                Me.fvGetDelIndentOperationCompleted = AddressOf Me.OnfvGetDelIndentOperationCompleted
            End If
            ' Array matches the blocking call parameter for parameter.
            Me.InvokeAsync("fvGetDelIndent", New Object() {SC, Dtto, Brcod, Code, Opt}, Me.fvGetDelIndentOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDelIndentOperationCompleted(ByVal arg As Object)
            ' Raises nothing when fvGetDelIndentCompleted has no handler.
            If (Not (Me.fvGetDelIndentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDelIndentCompleted(Me, New fvGetDelIndentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLPOReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLPOReport(ByVal SC As String, ByVal DTF As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer) As System.Data.DataSet
            ' Opt here is an Integer, unlike the string Opt of fvGetDelLPO, so it is boxed into
            ' the array and serialized as an XML integer; changing its type means changing the
            ' server contract too. This call takes both a start value DTF and an end value Dtto.
            Dim results() As Object = Me.Invoke("fvGetLPOReport", New Object() {SC, DTF, Dtto, Brcod, Opt})
            ' Cast as in the other DataSet calls.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLPOReportAsync(ByVal SC As String, ByVal DTF As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer)
            ' Single-call form with a Nothing state.
            Me.fvGetLPOReportAsync(SC, DTF, Dtto, Brcod, Opt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLPOReportAsync(ByVal SC As String, ByVal DTF As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal userState As Object)
            ' Caches the callback for fvGetLPOReport on first use.
            If (Me.fvGetLPOReportOperationCompleted Is Nothing) Then
                Me.fvGetLPOReportOperationCompleted = AddressOf Me.OnfvGetLPOReportOperationCompleted
            End If
            ' The Integer Opt is boxed into the Object array just as in the blocking call.
            Me.InvokeAsync("fvGetLPOReport", New Object() {SC, DTF, Dtto, Brcod, Opt}, Me.fvGetLPOReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetLPOReportOperationCompleted(ByVal arg As Object)
            ' Skips the work when fvGetLPOReportCompleted has no handler.
            If (Not (Me.fvGetLPOReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLPOReportCompleted(Me, New fvGetLPOReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDetQuoteReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDetQuoteReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' Same four-string register shape as fvGetDetSalReg, with Dtfr and Dtto sent as text
            ' for the server to read.
            Dim results() As Object = Me.Invoke("fvGetDetQuoteReg", New Object() {Sc, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDetQuoteRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            ' Single-call form with a Nothing state.
            Me.fvGetDetQuoteRegAsync(Sc, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDetQuoteRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            ' Caches the callback for fvGetDetQuoteReg on first use.
            If (Me.fvGetDetQuoteRegOperationCompleted Is Nothing) Then
                Me.fvGetDetQuoteRegOperationCompleted = AddressOf Me.OnfvGetDetQuoteRegOperationCompleted
            End If
            ' Array order Sc, Dtfr, Dtto, Brcod matches the blocking call.
            Me.InvokeAsync("fvGetDetQuoteReg", New Object() {Sc, Dtfr, Dtto, Brcod}, Me.fvGetDetQuoteRegOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDetQuoteRegOperationCompleted(ByVal arg As Object)
            ' Raises nothing when fvGetDetQuoteRegCompleted has no handler.
            If (Not (Me.fvGetDetQuoteRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDetQuoteRegCompleted(Me, New fvGetDetQuoteRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDetDCReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDetDCReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' Same register shape again; only the operation name selects a different server
            ' routine.
            Dim results() As Object = Me.Invoke("fvGetDetDCReg", New Object() {Sc, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDetDCRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            ' Single-call form with a Nothing state.
            Me.fvGetDetDCRegAsync(Sc, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDetDCRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            ' Caches the callback for fvGetDetDCReg on first use.
            If (Me.fvGetDetDCRegOperationCompleted Is Nothing) Then
                Me.fvGetDetDCRegOperationCompleted = AddressOf Me.OnfvGetDetDCRegOperationCompleted
            End If
            ' Array matches the blocking call.
            Me.InvokeAsync("fvGetDetDCReg", New Object() {Sc, Dtfr, Dtto, Brcod}, Me.fvGetDetDCRegOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDetDCRegOperationCompleted(ByVal arg As Object)
            ' Skips the work when fvGetDetDCRegCompleted has no handler.
            If (Not (Me.fvGetDetDCRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDetDCRegCompleted(Me, New fvGetDetDCRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetDetTFRReg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetDetTFRReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' Same register shape under the name fvGetDetTFRReg.
            Dim results() As Object = Me.Invoke("fvGetDetTFRReg", New Object() {Sc, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetDetTFRRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            ' Single-call form with a Nothing state.
            Me.fvGetDetTFRRegAsync(Sc, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetDetTFRRegAsync(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            ' Caches the callback for fvGetDetTFRReg on first use.
            If (Me.fvGetDetTFRRegOperationCompleted Is Nothing) Then
                Me.fvGetDetTFRRegOperationCompleted = AddressOf Me.OnfvGetDetTFRRegOperationCompleted
            End If
            ' Array matches the blocking call.
            Me.InvokeAsync("fvGetDetTFRReg", New Object() {Sc, Dtfr, Dtto, Brcod}, Me.fvGetDetTFRRegOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetDetTFRRegOperationCompleted(ByVal arg As Object)
            ' Raises nothing when fvGetDetTFRRegCompleted has no handler.
            If (Not (Me.fvGetDetTFRRegCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetDetTFRRegCompleted(Me, New fvGetDetTFRRegCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetSTOCKINFO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetSTOCKINFO(ByVal sCons As String, ByVal Code As String, ByVal Wusr As String, ByVal Wpwd As String) As System.Data.DataSet
            ' Takes no date range; the four strings sCons, Code, Wusr and Wpwd are written into
            ' the request body in that order, so their positions in this array must match the
            ' signature.
            Dim results() As Object = Me.Invoke("fvGetSTOCKINFO", New Object() {sCons, Code, Wusr, Wpwd})
            ' Cast as in the other DataSet calls.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetSTOCKINFOAsync(ByVal sCons As String, ByVal Code As String, ByVal Wusr As String, ByVal Wpwd As String)
            ' Single-call form with a Nothing state.
            Me.fvGetSTOCKINFOAsync(sCons, Code, Wusr, Wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetSTOCKINFOAsync(ByVal sCons As String, ByVal Code As String, ByVal Wusr As String, ByVal Wpwd As String, ByVal userState As Object)
            ' Caches the callback for fvGetSTOCKINFO on first use.
            If (Me.fvGetSTOCKINFOOperationCompleted Is Nothing) Then
                Me.fvGetSTOCKINFOOperationCompleted = AddressOf Me.OnfvGetSTOCKINFOOperationCompleted
            End If
            ' Sends the same four values as the blocking call.
            Me.InvokeAsync("fvGetSTOCKINFO", New Object() {sCons, Code, Wusr, Wpwd}, Me.fvGetSTOCKINFOOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetSTOCKINFOOperationCompleted(ByVal arg As Object)
            ' Skips the work when fvGetSTOCKINFOCompleted has no handler.
            If (Not (Me.fvGetSTOCKINFOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetSTOCKINFOCompleted(Me, New fvGetSTOCKINFOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvImportBill", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvImportBill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal BrAcCode As String) As System.Data.DataSet
            ' Typ is an Integer boxed beside the four strings; the order sConnStr, Billno, Brcod,
            ' Typ, BrAcCode is what the server receives.
            Dim results() As Object = Me.Invoke("fvImportBill", New Object() {sConnStr, Billno, Brcod, Typ, BrAcCode})
            ' Cast as in the other DataSet calls.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvImportBillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal BrAcCode As String)
            ' Single-call form with a Nothing state.
            Me.fvImportBillAsync(sConnStr, Billno, Brcod, Typ, BrAcCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvImportBillAsync(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal BrAcCode As String, ByVal userState As Object)
            ' Caches the callback for fvImportBill on first use.
            If (Me.fvImportBillOperationCompleted Is Nothing) Then
                Me.fvImportBillOperationCompleted = AddressOf Me.OnfvImportBillOperationCompleted
            End If
            ' The array matches the blocking call, Integer Typ included.
            Me.InvokeAsync("fvImportBill", New Object() {sConnStr, Billno, Brcod, Typ, BrAcCode}, Me.fvImportBillOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvImportBillOperationCompleted(ByVal arg As Object)
            ' Raises nothing when fvImportBillCompleted has no handler.
            If (Not (Me.fvImportBillCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvImportBillCompleted(Me, New fvImportBillCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvImportBillHEAD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvImportBillHEAD(ByVal sConnStr As String, ByVal BrAcCode As String) As System.Data.DataSet
            ' Takes only the two strings sConnStr and BrAcCode, with no bill number, and returns a
            ' DataSet like fvImportBill.
            Dim results() As Object = Me.Invoke("fvImportBillHEAD", New Object() {sConnStr, BrAcCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvImportBillHEADAsync(ByVal sConnStr As String, ByVal BrAcCode As String)
            ' Single-call form with a Nothing state.
            Me.fvImportBillHEADAsync(sConnStr, BrAcCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvImportBillHEADAsync(ByVal sConnStr As String, ByVal BrAcCode As String, ByVal userState As Object)
            ' Caches the callback for fvImportBillHEAD on first use.
            If (Me.fvImportBillHEADOperationCompleted Is Nothing) Then
                Me.fvImportBillHEADOperationCompleted = AddressOf Me.OnfvImportBillHEADOperationCompleted
            End If
            ' Array matches the blocking call.
            Me.InvokeAsync("fvImportBillHEAD", New Object() {sConnStr, BrAcCode}, Me.fvImportBillHEADOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvImportBillHEADOperationCompleted(ByVal arg As Object)
            ' Skips the work when fvImportBillHEADCompleted has no handler.
            If (Not (Me.fvImportBillHEADCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvImportBillHEADCompleted(Me, New fvImportBillHEADCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddREORD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddREORD(ByVal Ts As String, ByVal sCons As String, ByVal Brid As Double, ByVal Suid As Double, ByVal USR As String, ByVal rxml As String, ByVal Wusr As String, ByVal Wpwd As String) As Double
            ' Mixes types in one array: Brid and Suid go as Doubles, the rest as strings, in the
            ' order Ts, sCons, Brid, Suid, USR, rxml, Wusr, Wpwd, which must match the signature.
            Dim results() As Object = Me.Invoke("fbAddREORD", New Object() {Ts, sCons, Brid, Suid, USR, rxml, Wusr, Wpwd})
            ' The Double result arrives boxed and is unboxed here; with Option Strict Off, a
            ' Nothing in results(0) would convert to 0 rather than throw.
            Return CType(results(0),Double)
        End Function
        
    End Class
    
End Namespace
