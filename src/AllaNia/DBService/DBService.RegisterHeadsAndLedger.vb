' Exposes a set of SOAP web-service operations as methods of a client proxy, each returning a
' DataSet or a string built from the service's reply. Every operation follows the same path: a
' blocking Function packs its arguments into an object array and calls Invoke, while a pair of
' Async overloads binds a completion callback on first use and calls InvokeAsync with the same
' operation name and array. When the reply arrives, the callback wraps the framework's
' InvokeCompletedEventArgs in an operation-specific event-args object and raises that operation's
' Completed event. The two ledger operations also pass Brcod by reference, so the service can send
' a changed value back in the second result slot.
Namespace allaNia.DBService
    
    Partial Public Class DBService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the async ACPRETREG request; InvokeAsync hands it an
        ''' InvokeCompletedEventArgs typed as Object, which is why the cast below is needed.
        ''' </summary>
        Private Sub OnfvGetRptACPRETREGOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, so RaiseEvent runs only when at least one
            ' handler is attached; with no subscriber the reply, including any error it carries,
            ' is discarded.
            If (Not (Me.fvGetRptACPRETREGCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are carried over unchanged, so a failed
                ' or cancelled call reaches the handler through these fields rather than as an
                ' exception thrown from InvokeAsync.
                RaiseEvent fvGetRptACPRETREGCompleted(Me, New fvGetRptACPRETREGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is sent as the SOAPAction header, and the Wrapped/Literal settings make
        ''' the request body a single element named after the operation, holding SC, VN and VTYP as
        ''' child elements in the tempuri.org namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACSalesREGDR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACSalesREGDR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As System.Data.DataSet
            ' Invoke blocks until the reply arrives. The name string must equal this method's own
            ' name, because the framework reads the SOAP attribute and parameter list from that
            ' method, and the array must keep the signature's order. A SOAP fault or transport
            ' failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("fvGetRptACSalesREGDR", New Object() {SC, VN, VTYP})
            ' Slot 0 of the result array holds the return value; CType yields Nothing if the
            ' service sent no DataSet and throws InvalidCastException if the slot holds another
            ' type.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without user state, so the completion reports Nothing as UserState; if two such
        ''' calls are in flight, a handler cannot tell their results apart.
        ''' </summary>
        Public Overloads Sub fvGetRptACSalesREGDRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String)
            Me.fvGetRptACSalesREGDRAsync(SC, VN, VTYP, Nothing)
        End Sub
        
        ''' <summary>
        ''' Callers running several requests at once should give each a distinct userState, since
        ''' that object is the only thing the handler receives to match a reply to its request.
        ''' </summary>
        Public Overloads Sub fvGetRptACSalesREGDRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String, ByVal userState As Object)
            ' The delegate field is created on the first async call and reused afterwards, so
            ' every async call of this operation routes to the same private callback and no new
            ' delegate is allocated per call.
            If (Me.fvGetRptACSalesREGDROperationCompleted Is Nothing) Then
                Me.fvGetRptACSalesREGDROperationCompleted = AddressOf Me.OnfvGetRptACSalesREGDROperationCompleted
            End If
            ' Returns without waiting; when the exchange finishes, the callback is posted through
            ' the synchronization context captured at this call, so a handler on a UI thread runs
            ' on that thread. InvokeAsync looks up the same named method as the blocking call to
            ' find the SOAP attribute.
            Me.InvokeAsync("fvGetRptACSalesREGDR", New Object() {SC, VN, VTYP}, Me.fvGetRptACSalesREGDROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same unwrapping as the other completion callbacks, but it builds the event args type
        ''' that belongs to this operation, so handlers receive a strongly typed result.
        ''' </summary>
        Private Sub OnfvGetRptACSalesREGDROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptACSalesREGDRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptACSalesREGDRCompleted(Me, New fvGetRptACSalesREGDRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wired like fvGetRptACSalesREGDR; on the wire, only the operation name and action URI
        ''' tell the two requests apart, so a copy-paste slip in either string sends the request to
        ''' the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACSalesRETREGCR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACSalesRETREGCR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As System.Data.DataSet
            ' The operation name here must match both the Function name and the attribute for the
            ' request to serialize correctly.
            Dim results() As Object = Me.Invoke("fvGetRptACSalesRETREGCR", New Object() {SC, VN, VTYP})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRptACSalesRETREGCRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String)
            Me.fvGetRptACSalesRETREGCRAsync(SC, VN, VTYP, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation owns a separate delegate field, so binding this one leaves the other
        ''' operations' callbacks untouched.
        ''' </summary>
        Public Overloads Sub fvGetRptACSalesRETREGCRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String, ByVal userState As Object)
            If (Me.fvGetRptACSalesRETREGCROperationCompleted Is Nothing) Then
                Me.fvGetRptACSalesRETREGCROperationCompleted = AddressOf Me.OnfvGetRptACSalesRETREGCROperationCompleted
            End If
            Me.InvokeAsync("fvGetRptACSalesRETREGCR", New Object() {SC, VN, VTYP}, Me.fvGetRptACSalesRETREGCROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises only this operation's Completed event; subscribers to other operations' events
        ''' are not notified.
        ''' </summary>
        Private Sub OnfvGetRptACSalesRETREGCROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptACSalesRETREGCRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptACSalesRETREGCRCompleted(Me, New fvGetRptACSalesRETREGCRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-argument shape as the other register reports: a string, a Double and a
        ''' string, returned as one DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACPURREGCR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACPURREGCR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRptACPURREGCR", New Object() {SC, VN, VTYP})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRptACPURREGCRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String)
            Me.fvGetRptACPURREGCRAsync(SC, VN, VTYP, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the lazy-binding pattern; the callback is fixed once bound and is never reset by
        ''' this class.
        ''' </summary>
        Public Overloads Sub fvGetRptACPURREGCRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String, ByVal userState As Object)
            If (Me.fvGetRptACPURREGCROperationCompleted Is Nothing) Then
                Me.fvGetRptACPURREGCROperationCompleted = AddressOf Me.OnfvGetRptACPURREGCROperationCompleted
            End If
            Me.InvokeAsync("fvGetRptACPURREGCR", New Object() {SC, VN, VTYP}, Me.fvGetRptACPURREGCROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRptACPURREGCROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptACPURREGCRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptACPURREGCRCompleted(Me, New fvGetRptACPURREGCRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirror of fvGetRptACPURREGCR with its own action URI and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetRptACPRETREGDR", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetRptACPRETREGDR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetRptACPRETREGDR", New Object() {SC, VN, VTYP})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetRptACPRETREGDRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String)
            Me.fvGetRptACPRETREGDRAsync(SC, VN, VTYP, Nothing)
        End Sub
        
        ''' <summary>
        ''' The arguments are copied into a new array per call, so later changes to the caller's
        ''' variables do not affect a request already queued.
        ''' </summary>
        Public Overloads Sub fvGetRptACPRETREGDRAsync(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String, ByVal userState As Object)
            If (Me.fvGetRptACPRETREGDROperationCompleted Is Nothing) Then
                Me.fvGetRptACPRETREGDROperationCompleted = AddressOf Me.OnfvGetRptACPRETREGDROperationCompleted
            End If
            Me.InvokeAsync("fvGetRptACPRETREGDR", New Object() {SC, VN, VTYP}, Me.fvGetRptACPRETREGDROperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetRptACPRETREGDROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetRptACPRETREGDRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetRptACPRETREGDRCompleted(Me, New fvGetRptACPRETREGDRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All four parameters are strings and are sent as text with no checks on this side, so any
        ''' format or range rule is enforced by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetACSalereghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetACSalereghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            ' Every argument is a String, so swapping two of them still compiles but sends the
            ' wrong values; the array order Scon, Dtfr, Dtto, Brcod must match the signature.
            Dim results() As Object = Me.Invoke("fvGetACSalereghead", New Object() {Scon, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state to the full overload below.
        ''' </summary>
        Public Overloads Sub fvGetACSaleregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            Me.fvGetACSaleregheadAsync(Scon, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same four-string argument array as the blocking call, so its results match a
        ''' blocking call made with the same values.
        ''' </summary>
        Public Overloads Sub fvGetACSaleregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetACSaleregheadOperationCompleted Is Nothing) Then
                Me.fvGetACSaleregheadOperationCompleted = AddressOf Me.OnfvGetACSaleregheadOperationCompleted
            End If
            Me.InvokeAsync("fvGetACSalereghead", New Object() {Scon, Dtfr, Dtto, Brcod}, Me.fvGetACSaleregheadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the head query's DataSet, or its error, to subscribers of
        ''' fvGetACSaleregheadCompleted.
        ''' </summary>
        Private Sub OnfvGetACSaleregheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetACSaleregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetACSaleregheadCompleted(Me, New fvGetACSaleregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-string signature as fvGetACSalereghead under a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetACSRETereghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetACSRETereghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetACSRETereghead", New Object() {Scon, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetACSRETeregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            Me.fvGetACSRETeregheadAsync(Scon, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetACSRETeregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetACSRETeregheadOperationCompleted Is Nothing) Then
                Me.fvGetACSRETeregheadOperationCompleted = AddressOf Me.OnfvGetACSRETeregheadOperationCompleted
            End If
            Me.InvokeAsync("fvGetACSRETereghead", New Object() {Scon, Dtfr, Dtto, Brcod}, Me.fvGetACSRETeregheadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetACSRETeregheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetACSRETeregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetACSRETeregheadCompleted(Me, New fvGetACSRETeregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four-string signature again; only the operation name and action URI select this
        ''' query on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetACPURreghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetACPURreghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetACPURreghead", New Object() {Scon, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetACPURregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            Me.fvGetACPURregheadAsync(Scon, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetACPURregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetACPURregheadOperationCompleted Is Nothing) Then
                Me.fvGetACPURregheadOperationCompleted = AddressOf Me.OnfvGetACPURregheadOperationCompleted
            End If
            Me.InvokeAsync("fvGetACPURreghead", New Object() {Scon, Dtfr, Dtto, Brcod}, Me.fvGetACPURregheadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetACPURregheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetACPURregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetACPURregheadCompleted(Me, New fvGetACPURregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Last of the four head queries; it follows the same argument order and result handling as
        ''' the other three.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetACPRETreghead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetACPRETreghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("fvGetACPRETreghead", New Object() {Scon, Dtfr, Dtto, Brcod})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub fvGetACPRETregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String)
            Me.fvGetACPRETregheadAsync(Scon, Dtfr, Dtto, Brcod, Nothing)
        End Sub
        
        Public Overloads Sub fvGetACPRETregheadAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal userState As Object)
            If (Me.fvGetACPRETregheadOperationCompleted Is Nothing) Then
                Me.fvGetACPRETregheadOperationCompleted = AddressOf Me.OnfvGetACPRETregheadOperationCompleted
            End If
            Me.InvokeAsync("fvGetACPRETreghead", New Object() {Scon, Dtfr, Dtto, Brcod}, Me.fvGetACPRETregheadOperationCompleted, userState)
        End Sub
        
        Private Sub OnfvGetACPRETregheadOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetACPRETregheadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetACPRETregheadCompleted(Me, New fvGetACPRETregheadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three strings and reads back a DataSet; the order Sc, sTyp, Sname in the array
        ''' below must match this signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Reportformat", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Reportformat(ByVal Sc As String, ByVal sTyp As String, ByVal Sname As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("Get_Reportformat", New Object() {Sc, sTyp, Sname})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Get_ReportformatAsync(ByVal Sc As String, ByVal sTyp As String, ByVal Sname As String)
            Me.Get_ReportformatAsync(Sc, sTyp, Sname, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field for this operation is bound on first use in the same way as for the
        ''' report queries.
        ''' </summary>
        Public Overloads Sub Get_ReportformatAsync(ByVal Sc As String, ByVal sTyp As String, ByVal Sname As String, ByVal userState As Object)
            If (Me.Get_ReportformatOperationCompleted Is Nothing) Then
                Me.Get_ReportformatOperationCompleted = AddressOf Me.OnGet_ReportformatOperationCompleted
            End If
            Me.InvokeAsync("Get_Reportformat", New Object() {Sc, sTyp, Sname}, Me.Get_ReportformatOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_ReportformatOperationCompleted(ByVal arg As Object)
            If (Not (Me.Get_ReportformatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_ReportformatCompleted(Me, New Get_ReportformatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the queries above, this operation returns a String instead of a DataSet, so its
        ''' event args type and result cast differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fbAddReportFormat", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fbAddReportFormat(ByVal Typ As String, ByVal Nm As String, ByVal Tdet As String, ByVal sC As String) As String
            Dim results() As Object = Me.Invoke("fbAddReportFormat", New Object() {Typ, Nm, Tdet, sC})
            ' CType of a reply that carries no value gives Nothing, so callers comparing the
            ' result should allow for Nothing as well as an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fbAddReportFormatAsync(ByVal Typ As String, ByVal Nm As String, ByVal Tdet As String, ByVal sC As String)
            Me.fbAddReportFormatAsync(Typ, Nm, Tdet, sC, Nothing)
        End Sub
        
        Public Overloads Sub fbAddReportFormatAsync(ByVal Typ As String, ByVal Nm As String, ByVal Tdet As String, ByVal sC As String, ByVal userState As Object)
            If (Me.fbAddReportFormatOperationCompleted Is Nothing) Then
                Me.fbAddReportFormatOperationCompleted = AddressOf Me.OnfbAddReportFormatOperationCompleted
            End If
            Me.InvokeAsync("fbAddReportFormat", New Object() {Typ, Nm, Tdet, sC}, Me.fbAddReportFormatOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the string reply, or the error, to subscribers of fbAddReportFormatCompleted.
        ''' </summary>
        Private Sub OnfbAddReportFormatOperationCompleted(ByVal arg As Object)
            If (Not (Me.fbAddReportFormatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fbAddReportFormatCompleted(Me, New fbAddReportFormatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Brcod is ByRef because the service treats it as in/out: the caller's value is sent, and
        ''' the value in the reply then overwrites the caller's variable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLEDGERNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLEDGERNEW(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String) As System.Data.DataSet
            ' Brcod's current value travels in slot 3 of the request array like any other input.
            Dim results() As Object = Me.Invoke("fvGetLEDGERNEW", New Object() {C, FromDt, ToDt, Brcod, Cf, Ct, sort})
            ' Output values follow the return value in the results array: for a reply of a ledger
            ' DataSet and "B2", slot 0 holds the DataSet and slot 1 holds "B2", which replaces the
            ' caller's Brcod. This assignment runs before the DataSet cast, so the caller's
            ' variable is already changed if that cast then throws.
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The async forms take Brcod ByVal, so the caller's variable is never updated; any value
        ''' the service sends back stays in the Results array handed to the event args.
        ''' </summary>
        Public Overloads Sub fvGetLEDGERNEWAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String)
            Me.fvGetLEDGERNEWAsync(C, FromDt, ToDt, Brcod, Cf, Ct, sort, Nothing)
        End Sub
        
        Public Overloads Sub fvGetLEDGERNEWAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal userState As Object)
            If (Me.fvGetLEDGERNEWOperationCompleted Is Nothing) Then
                Me.fvGetLEDGERNEWOperationCompleted = AddressOf Me.OnfvGetLEDGERNEWOperationCompleted
            End If
            ' The seven arguments keep the same positions as in the blocking call, with Brcod
            ' fourth.
            Me.InvokeAsync("fvGetLEDGERNEW", New Object() {C, FromDt, ToDt, Brcod, Cf, Ct, sort}, Me.fvGetLEDGERNEWOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the whole Results array to the event args, including the returned Brcod in slot
        ''' 1.
        ''' </summary>
        Private Sub OnfvGetLEDGERNEWOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLEDGERNEWCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLEDGERNEWCompleted(Me, New fvGetLEDGERNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as fvGetLEDGERNEW plus an Integer UNIT appended last, so the first seven positions
        ''' line up with that operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLEDGERUNITWISE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLEDGERUNITWISE(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal UNIT As Integer) As System.Data.DataSet
            ' UNIT occupies slot 7; Brcod stays in slot 3 and is again copied back from
            ' results(1).
            Dim results() As Object = Me.Invoke("fvGetLEDGERUNITWISE", New Object() {C, FromDt, ToDt, Brcod, Cf, Ct, sort, UNIT})
            Brcod = CType(results(1),String)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' As with fvGetLEDGERNEWAsync, Brcod is ByVal here, so the returned value is available
        ''' only through the event args.
        ''' </summary>
        Public Overloads Sub fvGetLEDGERUNITWISEAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal UNIT As Integer)
            Me.fvGetLEDGERUNITWISEAsync(C, FromDt, ToDt, Brcod, Cf, Ct, sort, UNIT, Nothing)
        End Sub
        
        ''' <summary>
        ''' Nine parameters in total; userState is last and is not sent to the service.
        ''' </summary>
        Public Overloads Sub fvGetLEDGERUNITWISEAsync(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal UNIT As Integer, ByVal userState As Object)
            If (Me.fvGetLEDGERUNITWISEOperationCompleted Is Nothing) Then
                Me.fvGetLEDGERUNITWISEOperationCompleted = AddressOf Me.OnfvGetLEDGERUNITWISEOperationCompleted
            End If
            Me.InvokeAsync("fvGetLEDGERUNITWISE", New Object() {C, FromDt, ToDt, Brcod, Cf, Ct, sort, UNIT}, Me.fvGetLEDGERUNITWISEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fvGetLEDGERUNITWISECompleted with the full Results array, so both the DataSet and
        ''' the returned Brcod reach the handler.
        ''' </summary>
        Private Sub OnfvGetLEDGERUNITWISEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLEDGERUNITWISECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetLEDGERUNITWISECompleted(Me, New fvGetLEDGERUNITWISECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' WUSR and Wpwd are sent as ordinary parameters in the SOAP body alongside C, and the
        ''' reply is read as a single DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetRPTEXTRACT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRPTEXTRACT(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String) As System.Data.DataSet
            ' The array order C, WUSR, Wpwd must match the signature for the service to receive
            ' each value in the right element.
            Dim results() As Object = Me.Invoke("GetRPTEXTRACT", New Object() {C, WUSR, Wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so the completion cannot be matched to a specific request
        ''' by its state object.
        ''' </summary>
        Public Overloads Sub GetRPTEXTRACTAsync(ByVal C As String, ByVal WUSR As String, ByVal Wpwd As String)
            Me.GetRPTEXTRACTAsync(C, WUSR, Wpwd, Nothing)
        End Sub
        
    End Class
    
End Namespace
