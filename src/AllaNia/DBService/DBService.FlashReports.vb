' Provides the client side of a set of report queries on a SOAP web service, each of which returns
' a DataSet. Each operation has a blocking function that calls Invoke and casts the first result.
' It also has an async overload that passes Nothing as the state, and a full async overload that
' binds a callback delegate once and passes the same argument array to InvokeAsync. When the base
' class finishes an async call, it calls the private handler, which wraps results, error,
' cancellation flag and user state in an operation-specific args object and raises the matching
' Completed event. Handlers must be attached before the call finishes, or the handler finds no
' subscriber and the result is discarded.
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
        ''' The base class calls this callback once an asynchronous fvGetBillGp call ends, whether
        ''' it succeeded, failed or was cancelled, so the single event below reports all three
        ''' outcomes.
        ''' </summary>
        Private Sub OnfvGetBillGpOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing while no handler is subscribed; in that
            ' case the completed call's results and any error are silently ignored rather than
            ' thrown.
            If (Not (Me.fvGetBillGpCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs to its callback, so this
                ' cast does not fail for calls started by this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed over unconverted; the args type decides how to
                ' read its first element, and reading a result after an error or cancellation is
                ' left to that type.
                RaiseEvent fvGetBillGpCompleted(Me, New fvGetBillGpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetBranchGp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetBranchGp(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sup As String, ByVal Cucod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' Invoke looks up this method's SOAP metadata by the name given, serialises the array
            ' positionally against this function's parameter list, and throws on a SOAP fault or
            ' transport failure instead of returning. The array must therefore follow the declared
            ' parameter order exactly.
            Dim results() As Object = Me.Invoke("fvGetBranchGp", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Sup, Cucod, Rep, Wusr, wpwd})
            ' A wrapped response with one return value arrives as a one-element array, and index 0
            ' is that DataSet; if the service returns an empty element the cast yields Nothing, so
            ' callers should check before using tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetBranchGpAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sup As String, ByVal Cucod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' This overload only forwards with a Nothing user state, so a handler of
            ' fvGetBranchGpCompleted sees e.UserState = Nothing and cannot tell overlapping calls
            ' apart; use the other overload to tag each call.
            Me.fvGetBranchGpAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, Sup, Cucod, Rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetBranchGpAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sup As String, ByVal Cucod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback delegate is created on first use and then reused for every later call
            ' on this instance, so all pending fvGetBranchGp calls share one handler and are
            ' distinguished only by userState.
            If (Me.fvGetBranchGpOperationCompleted Is Nothing) Then
                Me.fvGetBranchGpOperationCompleted = AddressOf Me.OnfvGetBranchGpOperationCompleted
            End If
            ' The argument array repeats the synchronous function's order (Code, Sup, Cucod),
            ' because InvokeAsync resolves the same "fvGetBranchGp" metadata and maps the array by
            ' position; errors come back through the completion event rather than being thrown
            ' here.
            Me.InvokeAsync("fvGetBranchGp", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Sup, Cucod, Rep, Wusr, wpwd}, Me.fvGetBranchGpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler is the one bound in fvGetBranchGpAsync; it converts the base-class result
        ''' into fvGetBranchGpCompletedEventArgs so that subscribers get a typed view of the
        ''' DataSet.
        ''' </summary>
        Private Sub OnfvGetBranchGpOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetBranchGpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetBranchGpCompleted(Me, New fvGetBranchGpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHMONTH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHMONTH(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' This operation sends Cucod before Sup, the reverse of fvGetBranchGp. For example,
            ' Code="A", Cucod="C1", Sup="S1" puts "C1" at index 6 and "S1" at index 7. Swapping
            ' these here without changing the signature would send each value under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("fvGetFLASHMONTH", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Cucod, Sup, Rep, Wusr, wpwd})
            ' As with the other report calls, only the first element of the response is used, and
            ' it is cast straight to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHMONTHAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' The state argument is fixed to Nothing, so this call behaves exactly like the full
            ' overload when no caller tag is needed.
            Me.fvGetFLASHMONTHAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, Cucod, Sup, Rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHMONTHAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is bound lazily, so repeated calls do not allocate a new callback each
            ' time; a caller that replaced the field beforehand would redirect completions away
            ' from the handler below.
            If (Me.fvGetFLASHMONTHOperationCompleted Is Nothing) Then
                Me.fvGetFLASHMONTHOperationCompleted = AddressOf Me.OnfvGetFLASHMONTHOperationCompleted
            End If
            ' The Cucod, Sup order matches fvGetFLASHMONTH's declared parameters, so the
            ' synchronous and asynchronous paths put identical SOAP bodies on the wire.
            Me.InvokeAsync("fvGetFLASHMONTH", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Cucod, Sup, Rep, Wusr, wpwd}, Me.fvGetFLASHMONTHOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler raises fvGetFLASHMONTHCompleted only when a subscriber exists; otherwise,
        ''' the completion, including any fault in invokeArgs.Error, disappears without notice.
        ''' </summary>
        Private Sub OnfvGetFLASHMONTHOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHMONTHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHMONTHCompleted(Me, New fvGetFLASHMONTHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHDATE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHDATE(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal cucod As String, ByVal sup As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The lowercase cucod, sup and rep are only local parameter names; the order Code,
            ' cucod, sup matches fvGetFLASHMONTH, and the array order is the part that must line
            ' up with the signature.
            Dim results() As Object = Me.Invoke("fvGetFLASHDATE", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, cucod, sup, rep, Wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHDATEAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal cucod As String, ByVal sup As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' This overload forwards every argument unchanged plus a Nothing user state.
            Me.fvGetFLASHDATEAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, cucod, sup, rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHDATEAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal cucod As String, ByVal sup As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' This check ensures the field is bound to OnfvGetFLASHDATEOperationCompleted before
            ' the first async call, because InvokeAsync needs a non-null callback to report
            ' completion.
            If (Me.fvGetFLASHDATEOperationCompleted Is Nothing) Then
                Me.fvGetFLASHDATEOperationCompleted = AddressOf Me.OnfvGetFLASHDATEOperationCompleted
            End If
            ' Any exception from the request is captured into the completed args instead of
            ' escaping from this Sub, so callers must inspect e.Error in their handler.
            Me.InvokeAsync("fvGetFLASHDATE", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, cucod, sup, rep, Wusr, wpwd}, Me.fvGetFLASHDATEOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetFLASHDATE; it passes results, error, cancellation and user
        ''' state through unchanged.
        ''' </summary>
        Private Sub OnfvGetFLASHDATEOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHDATECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHDATECompleted(Me, New fvGetFLASHDATECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHPROD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHPROD(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' fvGetFLASHPROD uses the same eleven-argument layout as fvGetFLASHMONTH (Code, Cucod,
            ' Sup), and Opt is boxed as an Integer in the array.
            Dim results() As Object = Me.Invoke("fvGetFLASHPROD", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Cucod, Sup, Rep, Wusr, wpwd})
            ' The first and only result element is returned as a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHPRODAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' The two-overload pattern lets callers omit the state argument; this version passes
            ' Nothing for it.
            Me.fvGetFLASHPRODAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, Cucod, Sup, Rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHPRODAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance and left in place for later
            ' fvGetFLASHPROD calls.
            If (Me.fvGetFLASHPRODOperationCompleted Is Nothing) Then
                Me.fvGetFLASHPRODOperationCompleted = AddressOf Me.OnfvGetFLASHPRODOperationCompleted
            End If
            ' The same array layout as the synchronous call is required here, because both paths
            ' are serialised from the single fvGetFLASHPROD method definition.
            Me.InvokeAsync("fvGetFLASHPROD", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Cucod, Sup, Rep, Wusr, wpwd}, Me.fvGetFLASHPRODOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler turns the finished fvGetFLASHPROD call into a typed event; no handler means
        ''' no notification.
        ''' </summary>
        Private Sub OnfvGetFLASHPRODOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHPRODCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHPRODCompleted(Me, New fvGetFLASHPRODCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHINVPROD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHINVPROD(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Pmcod As String, ByVal Sup As String, ByVal Cucod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' This is the only report call here with twelve arguments: Pmcod is placed after Code,
            ' which moves Sup, Cucod, Rep, Wusr and wpwd one slot later, so Sup is at index 7 and
            ' wpwd is at index 11.
            Dim results() As Object = Me.Invoke("fvGetFLASHINVPROD", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Pmcod, Sup, Cucod, Rep, Wusr, wpwd})
            ' The single returned element is cast to DataSet; a mismatch in the response type
            ' raises an InvalidCastException here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHINVPRODAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Pmcod As String, ByVal Sup As String, ByVal Cucod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' This overload forwards all twelve arguments and a Nothing state, so Pmcod is passed
            ' through in the same position.
            Me.fvGetFLASHINVPRODAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, Pmcod, Sup, Cucod, Rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHINVPRODAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Pmcod As String, ByVal Sup As String, ByVal Cucod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate for fvGetFLASHINVPROD is bound only on the first async call made
            ' through this instance.
            If (Me.fvGetFLASHINVPRODOperationCompleted Is Nothing) Then
                Me.fvGetFLASHINVPRODOperationCompleted = AddressOf Me.OnfvGetFLASHINVPRODOperationCompleted
            End If
            ' The array keeps Pmcod between Code and Sup, matching the synchronous signature;
            ' dropping it would shift every later value onto the wrong SOAP element.
            Me.InvokeAsync("fvGetFLASHINVPROD", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, Pmcod, Sup, Cucod, Rep, Wusr, wpwd}, Me.fvGetFLASHINVPRODOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler wraps the outcome in fvGetFLASHINVPRODCompletedEventArgs and raises the
        ''' event only if someone is listening.
        ''' </summary>
        Private Sub OnfvGetFLASHINVPRODOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHINVPRODCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHINVPRODCompleted(Me, New fvGetFLASHINVPRODCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHINV", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHINV(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' fvGetFLASHINV sends sup before cucod, like fvGetBranchGp and unlike fvGetFLASHMONTH,
            ' so callers that switch between these operations must supply the arguments in each
            ' one's own order.
            Dim results() As Object = Me.Invoke("fvGetFLASHINV", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHINVAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' This overload passes the arguments through with the user state set to Nothing.
            Me.fvGetFLASHINVAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHINVAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The callback field is set once and reused for every later call.
            If (Me.fvGetFLASHINVOperationCompleted Is Nothing) Then
                Me.fvGetFLASHINVOperationCompleted = AddressOf Me.OnfvGetFLASHINVOperationCompleted
            End If
            ' The values are passed positionally in the sup, cucod, rep order of the declared
            ' parameters, and the call returns at once with the result delivered later through the
            ' event.
            Me.InvokeAsync("fvGetFLASHINV", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd}, Me.fvGetFLASHINVOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler turns the base-class completion into fvGetFLASHINVCompleted, carrying error
        ''' and cancellation instead of throwing them.
        ''' </summary>
        Private Sub OnfvGetFLASHINVOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHINVCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHINVCompleted(Me, New fvGetFLASHINVCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHSALESSUMMARY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHSALESSUMMARY(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The summary calls that follow share fvGetFLASHINV's eleven-argument layout (sup,
            ' cucod, rep) and differ only in the operation name sent to Invoke.
            Dim results() As Object = Me.Invoke("fvGetFLASHSALESSUMMARY", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHSALESSUMMARYAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' This overload forwards with a Nothing state, so a handler cannot tell concurrent
            ' summary calls apart unless the full overload is used.
            Me.fvGetFLASHSALESSUMMARYAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHSALESSUMMARYAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The delegate is created lazily on the first async request from this instance.
            If (Me.fvGetFLASHSALESSUMMARYOperationCompleted Is Nothing) Then
                Me.fvGetFLASHSALESSUMMARYOperationCompleted = AddressOf Me.OnfvGetFLASHSALESSUMMARYOperationCompleted
            End If
            ' The operation name string must equal the synchronous method's SOAP name, because
            ' InvokeAsync uses it to find the serialisation metadata for the array.
            Me.InvokeAsync("fvGetFLASHSALESSUMMARY", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd}, Me.fvGetFLASHSALESSUMMARYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler notifies subscribers of fvGetFLASHSALESSUMMARYCompleted and does nothing
        ''' when none are attached.
        ''' </summary>
        Private Sub OnfvGetFLASHSALESSUMMARYOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHSALESSUMMARYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHSALESSUMMARYCompleted(Me, New fvGetFLASHSALESSUMMARYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHDATESALESSUMMARY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHDATESALESSUMMARY(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' The blocking call waits for the whole response; any SOAP fault is thrown to the
            ' caller before the cast below.
            Dim results() As Object = Me.Invoke("fvGetFLASHDATESALESSUMMARY", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHDATESALESSUMMARYAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' The state argument defaults to Nothing through this forwarding overload.
            Me.fvGetFLASHDATESALESSUMMARYAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHDATESALESSUMMARYAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Binding happens only while the field is still Nothing, so the first async call fixes
            ' which handler receives every later completion.
            If (Me.fvGetFLASHDATESALESSUMMARYOperationCompleted Is Nothing) Then
                Me.fvGetFLASHDATESALESSUMMARYOperationCompleted = AddressOf Me.OnfvGetFLASHDATESALESSUMMARYOperationCompleted
            End If
            ' The arguments are sent in the same order as the synchronous
            ' fvGetFLASHDATESALESSUMMARY, and completion is reported through
            ' OnfvGetFLASHDATESALESSUMMARYOperationCompleted.
            Me.InvokeAsync("fvGetFLASHDATESALESSUMMARY", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd}, Me.fvGetFLASHDATESALESSUMMARYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler copies results, error, cancellation and user state into the typed args and
        ''' raises the event when it has subscribers.
        ''' </summary>
        Private Sub OnfvGetFLASHDATESALESSUMMARYOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHDATESALESSUMMARYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHDATESALESSUMMARYCompleted(Me, New fvGetFLASHDATESALESSUMMARYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHMTHSALESSUMMARY", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHMTHSALESSUMMARY(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' This is the same layout as the other summary calls; only the operation name
            ' "fvGetFLASHMTHSALESSUMMARY" differs.
            Dim results() As Object = Me.Invoke("fvGetFLASHMTHSALESSUMMARY", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHMTHSALESSUMMARYAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String)
            ' This overload only adds a Nothing user state.
            Me.fvGetFLASHMTHSALESSUMMARYAsync(Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHMTHSALESSUMMARYAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' Lazy binding of the completion callback for this operation, created on the first
            ' call from this instance.
            If (Me.fvGetFLASHMTHSALESSUMMARYOperationCompleted Is Nothing) Then
                Me.fvGetFLASHMTHSALESSUMMARYOperationCompleted = AddressOf Me.OnfvGetFLASHMTHSALESSUMMARYOperationCompleted
            End If
            ' The array order must stay aligned with the synchronous signature, or values are sent
            ' under the wrong element names.
            Me.InvokeAsync("fvGetFLASHMTHSALESSUMMARY", New Object() {Scon, Dtfr, Dtto, Brcod, Opt, Code, sup, cucod, rep, Wusr, wpwd}, Me.fvGetFLASHMTHSALESSUMMARYOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no subscriber, this handler returns without surfacing the result or any captured
        ''' error.
        ''' </summary>
        Private Sub OnfvGetFLASHMTHSALESSUMMARYOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetFLASHMTHSALESSUMMARYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fvGetFLASHMTHSALESSUMMARYCompleted(Me, New fvGetFLASHMTHSALESSUMMARYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetFLASHBILLITEM", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetFLASHBILLITEM(ByVal Scon As String, ByVal ID As Double, ByVal TC As String, ByVal Wusr As String, ByVal wpwd As String) As System.Data.DataSet
            ' This call has a separate, five-argument shape: ID is a Double, so a whole-number key
            ' such as 1024 is serialised as the double 1024, and TC is sent as given; there are no
            ' date or Opt arguments.
            Dim results() As Object = Me.Invoke("fvGetFLASHBILLITEM", New Object() {Scon, ID, TC, Wusr, wpwd})
            ' As elsewhere, element 0 of the response is returned as the DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHBILLITEMAsync(ByVal Scon As String, ByVal ID As Double, ByVal TC As String, ByVal Wusr As String, ByVal wpwd As String)
            ' This overload forwards ID, TC and the remaining arguments with a Nothing state.
            Me.fvGetFLASHBILLITEMAsync(Scon, ID, TC, Wusr, wpwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetFLASHBILLITEMAsync(ByVal Scon As String, ByVal ID As Double, ByVal TC As String, ByVal Wusr As String, ByVal wpwd As String, ByVal userState As Object)
            ' The fvGetFLASHBILLITEM delegate is created once, the first time an async request is
            ' made.
            If (Me.fvGetFLASHBILLITEMOperationCompleted Is Nothing) Then
                Me.fvGetFLASHBILLITEMOperationCompleted = AddressOf Me.OnfvGetFLASHBILLITEMOperationCompleted
            End If
            ' InvokeAsync receives the same five-element array as the synchronous call, and the
            ' outcome is delivered through the delegate bound above rather than returned.
            Me.InvokeAsync("fvGetFLASHBILLITEM", New Object() {Scon, ID, TC, Wusr, wpwd}, Me.fvGetFLASHBILLITEMOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
