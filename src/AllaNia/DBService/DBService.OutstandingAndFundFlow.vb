' Client-side proxy methods that send each call as a document/literal SOAP request through the
' inherited SoapHttpClientProtocol and return the server's DataSet or Double. The operations share
' one pattern. A blocking function packs its arguments into an object array for Invoke and casts
' element 0 of the reply. A short Async overload forwards with a Nothing user state. The full
' Async overload binds a completion delegate on first use and calls InvokeAsync. A private handler
' turns the framework's InvokeCompletedEventArgs into the operation's own completed-event
' arguments. The delegate fields and event handlers are per-instance state that later asynchronous
' calls of the same operation reuse.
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
        Public Overloads Sub GetOUTPDCAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The completion delegate is built only on the first asynchronous call of this
            ' operation on this proxy instance and cached in the field, so later calls reuse the
            ' same delegate instead of creating a new one.
            If (Me.GetOUTPDCOperationCompleted Is Nothing) Then
                Me.GetOUTPDCOperationCompleted = AddressOf Me.OnGetOUTPDCOperationCompleted
            End If
            ' InvokeAsync returns at once. The framework finds the SOAP metadata of the method of
            ' this class named by the first argument and serializes the array positionally against
            ' that method's parameters, so the values must stay in that method's parameter order.
            ' When the request ends, the framework calls the cached delegate.
            Me.InvokeAsync("GetOUTPDC", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, WsName, WsPwd}, Me.GetOUTPDCOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the framework when the request finishes, fails or is cancelled. InvokeAsync
        ''' posts it through the synchronization context captured at call time, so a call started on
        ''' a UI thread gets its callback on that thread.
        ''' </summary>
        Private Sub OnGetOUTPDCOperationCompleted(ByVal arg As Object)
            ' GetOUTPDCCompletedEvent is the hidden backing field Visual Basic creates for the
            ' GetOUTPDCCompleted event. It is Nothing while no handler is attached, and then the
            ' outcome, including any error, is dropped without notice.
            If (Not (Me.GetOUTPDCCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always handing its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A SOAP fault or
                ' network failure arrives here in Error instead of being thrown, so subscribers
                ' must check Error and Cancelled before reading results.
                RaiseEvent GetOUTPDCCompleted(Me, New GetOUTPDCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetJOBSTOCKTOTAL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetJOBSTOCKTOTAL(ByVal sConnS As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport
            ' failure. Under the Wrapped literal style declared above, each parameter name becomes
            ' a child element name of the request, so renaming sConnS or Brcod changes the message
            ' the server receives.
            Dim results() As Object = Me.Invoke("GetJOBSTOCKTOTAL", New Object() {sConnS, Brcod, WsName, WsPwd})
            ' Element 0 of the reply array holds the return value. If the server sends no DataSet,
            ' the cast yields Nothing rather than failing, so callers must test for it.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetJOBSTOCKTOTALAsync(ByVal sConnS As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards with Nothing as user state, so overlapping calls made through this overload
            ' cannot be told apart by UserState in the completed event.
            Me.GetJOBSTOCKTOTALAsync(sConnS, Brcod, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetJOBSTOCKTOTALAsync(ByVal sConnS As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The cached field belongs to this proxy instance, so separate proxy instances bind
            ' and keep separate delegates.
            If (Me.GetJOBSTOCKTOTALOperationCompleted Is Nothing) Then
                Me.GetJOBSTOCKTOTALOperationCompleted = AddressOf Me.OnGetJOBSTOCKTOTALOperationCompleted
            End If
            ' The four values go in the same order as the parameters of GetJOBSTOCKTOTAL. Adding a
            ' parameter there requires adding it here at the same position, or the server gets
            ' shifted values.
            Me.InvokeAsync("GetJOBSTOCKTOTAL", New Object() {sConnS, Brcod, WsName, WsPwd}, Me.GetJOBSTOCKTOTALOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework's completion data into the operation-specific event arguments for
        ''' subscribers of GetJOBSTOCKTOTALCompleted.
        ''' </summary>
        Private Sub OnGetJOBSTOCKTOTALOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached the result is discarded, and a failed call goes
            ' unnoticed.
            If (Not (Me.GetJOBSTOCKTOTALCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetJOBSTOCKTOTALCompleted(Me, New GetJOBSTOCKTOTALCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOUTREP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOUTREP(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Mrep is the only non-string argument and is serialized as an XML integer. Dates such
            ' as ToDt are sent as raw strings, so the client does no parsing or format check, and
            ' the server's reading of them decides the result.
            Dim results() As Object = Me.Invoke("GetOUTREP", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, Repcod, Mrep, WsName, WsPwd})
            ' A missing DataSet in the reply becomes Nothing here instead of an exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOUTREPAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String)
            ' Supplies Nothing as user state and otherwise passes every argument through
            ' unchanged.
            Me.GetOUTREPAsync(sConnStr, ToDt, Brcod, COD, ofrom, Repcod, Mrep, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOUTREPAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Same one-time delegate binding as the other operations, keyed to this operation's
            ' own field.
            If (Me.GetOUTREPOperationCompleted Is Nothing) Then
                Me.GetOUTREPOperationCompleted = AddressOf Me.OnGetOUTREPOperationCompleted
            End If
            ' The nine values must match the order of GetOUTREP's parameters, because
            ' serialization is positional against that method's metadata.
            Me.InvokeAsync("GetOUTREP", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, Repcod, Mrep, WsName, WsPwd}, Me.GetOUTREPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked once per finished GetOUTREPAsync request, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnGetOUTREPOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOUTREPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed on so a subscriber can match this completion to the call
                ' that started it.
                RaiseEvent GetOUTREPCompleted(Me, New GetOUTREPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOUTREPNEW", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOUTREPNEW(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Takes the same arguments as GetOUTREP but sends a different SOAP action and request
            ' element, so the server dispatches it as a separate operation.
            Dim results() As Object = Me.Invoke("GetOUTREPNEW", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, Repcod, Mrep, WsName, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOUTREPNEWAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String)
            ' Delegates to the full overload with Nothing as user state.
            Me.GetOUTREPNEWAsync(sConnStr, ToDt, Brcod, COD, ofrom, Repcod, Mrep, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOUTREPNEWAsync(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Binds this operation's completion handler only once per instance.
            If (Me.GetOUTREPNEWOperationCompleted Is Nothing) Then
                Me.GetOUTREPNEWOperationCompleted = AddressOf Me.OnGetOUTREPNEWOperationCompleted
            End If
            ' The argument array mirrors GetOUTREPNEW's parameter order exactly.
            Me.InvokeAsync("GetOUTREPNEW", New Object() {sConnStr, ToDt, Brcod, COD, ofrom, Repcod, Mrep, WsName, WsPwd}, Me.GetOUTREPNEWOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on completion of a GetOUTREPNEWAsync call and forwards its outcome to subscribers.
        ''' </summary>
        Private Sub OnGetOUTREPNEWOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOUTREPNEWCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are carried in the Error property of the new arguments rather than
                ' thrown.
                RaiseEvent GetOUTREPNEWCompleted(Me, New GetOUTREPNEWCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetOPCLEDGER", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetOPCLEDGER(ByVal sConnStr As String, ByVal Vtyp As String, ByVal Vn As Double, ByRef Slno As Integer) As System.Data.DataSet
            ' Slno travels both ways. Its current value is sent in the request, and the reply
            ' carries the value the server returns for it.
            Dim results() As Object = Me.Invoke("fvGetOPCLEDGER", New Object() {sConnStr, Vtyp, Vn, Slno})
            ' Invoke returns the method's return value at index 0, followed by ByRef and out
            ' parameters in declaration order, so index 1 is Slno. Writing it back updates the
            ' caller's variable. For example, a caller that passes 5 and gets 7 from the server
            ' sees 7 after the call.
            Slno = CType(results(1),Integer)
            ' The DataSet comes from index 0, separate from the written-back Slno.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetOPCLEDGERAsync(ByVal sConnStr As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Slno As Integer)
            ' Slno is taken by value here, so the caller's variable is never updated by the
            ' asynchronous form.
            Me.fvGetOPCLEDGERAsync(sConnStr, Vtyp, Vn, Slno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetOPCLEDGERAsync(ByVal sConnStr As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Slno As Integer, ByVal userState As Object)
            ' Lazy binding of the fvGetOPCLEDGER completion delegate.
            If (Me.fvGetOPCLEDGEROperationCompleted Is Nothing) Then
                Me.fvGetOPCLEDGEROperationCompleted = AddressOf Me.OnfvGetOPCLEDGEROperationCompleted
            End If
            ' Slno is sent with its current value. Any value the server returns for it is
            ' available only inside the Results array that the completed event receives.
            Me.InvokeAsync("fvGetOPCLEDGER", New Object() {sConnStr, Vtyp, Vn, Slno}, Me.fvGetOPCLEDGEROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for fvGetOPCLEDGERAsync. The whole Results array, including the
        ''' returned Slno, goes into the event arguments.
        ''' </summary>
        Private Sub OnfvGetOPCLEDGEROperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetOPCLEDGERCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed through, so the event arguments hold both the
                ' DataSet and the returned Slno.
                RaiseEvent fvGetOPCLEDGERCompleted(Me, New fvGetOPCLEDGERCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FvGetCASHFLOWSUM", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FvGetCASHFLOWSUM(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' FromDt and ToDt are forwarded untouched and in that order. Because both are strings,
            ' swapping them in the array would silently send a reversed range.
            Dim results() As Object = Me.Invoke("FvGetCASHFLOWSUM", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd})
            ' Casts element 0 to DataSet, giving Nothing if the server returned none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FvGetCASHFLOWSUMAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Passes Nothing as user state.
            Me.FvGetCASHFLOWSUMAsync(sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FvGetCASHFLOWSUMAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' One-time creation of the FvGetCASHFLOWSUM completion delegate for this instance.
            If (Me.FvGetCASHFLOWSUMOperationCompleted Is Nothing) Then
                Me.FvGetCASHFLOWSUMOperationCompleted = AddressOf Me.OnFvGetCASHFLOWSUMOperationCompleted
            End If
            ' The array order matches FvGetCASHFLOWSUM's parameters, so FromDt stays second and
            ' ToDt third.
            Me.InvokeAsync("FvGetCASHFLOWSUM", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd}, Me.FvGetCASHFLOWSUMOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of FvGetCASHFLOWSUMAsync.
        ''' </summary>
        Private Sub OnFvGetCASHFLOWSUMOperationCompleted(ByVal arg As Object)
            If (Not (Me.FvGetCASHFLOWSUMCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework's results and status into
                ' FvGetCASHFLOWSUMCompletedEventArgs.
                RaiseEvent FvGetCASHFLOWSUMCompleted(Me, New FvGetCASHFLOWSUMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FvGetFUNDFLOWSUM", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FvGetFUNDFLOWSUM(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Has the same signature as FvGetCASHFLOWSUM and FvGetFUNDFLOWGRP. Only the operation
            ' name string and action differ, so a wrong name here would call another server
            ' operation with no local error.
            Dim results() As Object = Me.Invoke("FvGetFUNDFLOWSUM", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd})
            ' The result is read from element 0 of the reply array.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FvGetFUNDFLOWSUMAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Forwards with Nothing as user state.
            Me.FvGetFUNDFLOWSUMAsync(sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FvGetFUNDFLOWSUMAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' The cached delegate is created on first use only.
            If (Me.FvGetFUNDFLOWSUMOperationCompleted Is Nothing) Then
                Me.FvGetFUNDFLOWSUMOperationCompleted = AddressOf Me.OnFvGetFUNDFLOWSUMOperationCompleted
            End If
            ' The operation name passed here must equal the one used by the synchronous function,
            ' or a different method's metadata drives serialization.
            Me.InvokeAsync("FvGetFUNDFLOWSUM", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd}, Me.FvGetFUNDFLOWSUMOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of FvGetFUNDFLOWSUMAsync.
        ''' </summary>
        Private Sub OnFvGetFUNDFLOWSUMOperationCompleted(ByVal arg As Object)
            If (Not (Me.FvGetFUNDFLOWSUMCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the results, error, cancel flag and user state unchanged.
                RaiseEvent FvGetFUNDFLOWSUMCompleted(Me, New FvGetFUNDFLOWSUMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FvGetFUNDFLOWGRP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FvGetFUNDFLOWGRP(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Same argument list as the other two operations that take a date range and branch
            ' code, sent under its own action.
            Dim results() As Object = Me.Invoke("FvGetFUNDFLOWGRP", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FvGetFUNDFLOWGRPAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String)
            ' Supplies Nothing as user state.
            Me.FvGetFUNDFLOWGRPAsync(sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FvGetFUNDFLOWGRPAsync(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Binds the completion handler once per instance.
            If (Me.FvGetFUNDFLOWGRPOperationCompleted Is Nothing) Then
                Me.FvGetFUNDFLOWGRPOperationCompleted = AddressOf Me.OnFvGetFUNDFLOWGRPOperationCompleted
            End If
            ' Argument order follows FvGetFUNDFLOWGRP's parameters.
            Me.InvokeAsync("FvGetFUNDFLOWGRP", New Object() {sConnStr, FromDt, ToDt, Brcod, WsName, WsPwd}, Me.FvGetFUNDFLOWGRPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of FvGetFUNDFLOWGRPAsync.
        ''' </summary>
        Private Sub OnFvGetFUNDFLOWGRPOperationCompleted(ByVal arg As Object)
            If (Not (Me.FvGetFUNDFLOWGRPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still raises the event, with Error or Cancelled set.
                RaiseEvent FvGetFUNDFLOWGRPCompleted(Me, New FvGetFUNDFLOWGRPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastPDCVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastPDCVou(ByVal sCons As String, ByVal VTYP As String) As Double
            ' Returns a Double rather than a DataSet.
            Dim results() As Object = Me.Invoke("fvGetLastPDCVou", New Object() {sCons, VTYP})
            ' If element 0 came back as Nothing, Visual Basic conversion would turn it into 0,
            ' which cannot be told apart from a real zero.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastPDCVouAsync(ByVal sCons As String, ByVal VTYP As String)
            ' Passes Nothing as user state.
            Me.fvGetLastPDCVouAsync(sCons, VTYP, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastPDCVouAsync(ByVal sCons As String, ByVal VTYP As String, ByVal userState As Object)
            ' Lazy binding of the fvGetLastPDCVou completion delegate.
            If (Me.fvGetLastPDCVouOperationCompleted Is Nothing) Then
                Me.fvGetLastPDCVouOperationCompleted = AddressOf Me.OnfvGetLastPDCVouOperationCompleted
            End If
            ' Only two values are sent, in the order sCons, VTYP.
            Me.InvokeAsync("fvGetLastPDCVou", New Object() {sCons, VTYP}, Me.fvGetLastPDCVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of fvGetLastPDCVouAsync.
        ''' </summary>
        Private Sub OnfvGetLastPDCVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastPDCVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Double result stays boxed inside Results, and the event arguments carry it
                ' on.
                RaiseEvent fvGetLastPDCVouCompleted(Me, New fvGetLastPDCVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastlocissueVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastlocissueVou(ByVal sCons As String, ByVal Brcod As String) As Double
            ' Brcod is the only argument besides sCons, and the Double reply is converted the same
            ' way as in fvGetLastPDCVou.
            Dim results() As Object = Me.Invoke("fvGetLastlocissueVou", New Object() {sCons, Brcod})
            ' A Nothing element would become 0 under Visual Basic conversion.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastlocissueVouAsync(ByVal sCons As String, ByVal Brcod As String)
            ' Forwards with Nothing as user state.
            Me.fvGetLastlocissueVouAsync(sCons, Brcod, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastlocissueVouAsync(ByVal sCons As String, ByVal Brcod As String, ByVal userState As Object)
            ' One-time delegate binding for this operation.
            If (Me.fvGetLastlocissueVouOperationCompleted Is Nothing) Then
                Me.fvGetLastlocissueVouOperationCompleted = AddressOf Me.OnfvGetLastlocissueVouOperationCompleted
            End If
            ' The two values follow the synchronous parameter order.
            Me.InvokeAsync("fvGetLastlocissueVou", New Object() {sCons, Brcod}, Me.fvGetLastlocissueVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of fvGetLastlocissueVouAsync.
        ''' </summary>
        Private Sub OnfvGetLastlocissueVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastlocissueVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The outcome is forwarded unchanged to subscribers.
                RaiseEvent fvGetLastlocissueVouCompleted(Me, New fvGetLastlocissueVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetLastVANCOLVou", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetLastVANCOLVou(ByVal sCons As String, ByVal Brcod As String, ByVal Locid As Double) As Double
            ' Locid is a Double and is serialized as an XML double, while Brcod stays a string.
            Dim results() As Object = Me.Invoke("fvGetLastVANCOLVou", New Object() {sCons, Brcod, Locid})
            ' Converts element 0 to Double, so a Nothing element yields 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetLastVANCOLVouAsync(ByVal sCons As String, ByVal Brcod As String, ByVal Locid As Double)
            ' Passes Nothing as user state.
            Me.fvGetLastVANCOLVouAsync(sCons, Brcod, Locid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetLastVANCOLVouAsync(ByVal sCons As String, ByVal Brcod As String, ByVal Locid As Double, ByVal userState As Object)
            ' The delegate is created once and then reused.
            If (Me.fvGetLastVANCOLVouOperationCompleted Is Nothing) Then
                Me.fvGetLastVANCOLVouOperationCompleted = AddressOf Me.OnfvGetLastVANCOLVouOperationCompleted
            End If
            ' The three values go in signature order, and Locid keeps its Double type in the
            ' array.
            Me.InvokeAsync("fvGetLastVANCOLVou", New Object() {sCons, Brcod, Locid}, Me.fvGetLastVANCOLVouOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of fvGetLastVANCOLVouAsync.
        ''' </summary>
        Private Sub OnfvGetLastVANCOLVouOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetLastVANCOLVouCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState reach subscribers as received.
                RaiseEvent fvGetLastVANCOLVouCompleted(Me, New fvGetLastVANCOLVouCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPurgchagereg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPurgchagereg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' The parameter names Scon, Dtfr, Dtto and Wsname differ from the ones other
            ' operations use. Because wrapped literal serialization uses them as element names,
            ' they must keep their exact spelling and case.
            Dim results() As Object = Me.Invoke("fvGetPurgchagereg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            ' Element 0 is cast to DataSet and becomes Nothing if the server returned none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPurgchageregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            ' Forwards with Nothing as user state.
            Me.fvGetPurgchageregAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub fvGetPurgchageregAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String, ByVal userState As Object)
            ' Binds this operation's completion handler once per instance.
            If (Me.fvGetPurgchageregOperationCompleted Is Nothing) Then
                Me.fvGetPurgchageregOperationCompleted = AddressOf Me.OnfvGetPurgchageregOperationCompleted
            End If
            ' The six values follow the order of fvGetPurgchagereg's parameters.
            Me.InvokeAsync("fvGetPurgchagereg", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd}, Me.fvGetPurgchageregOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of fvGetPurgchageregAsync.
        ''' </summary>
        Private Sub OnfvGetPurgchageregOperationCompleted(ByVal arg As Object)
            If (Not (Me.fvGetPurgchageregCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome, including any error, to subscribers.
                RaiseEvent fvGetPurgchageregCompleted(Me, New fvGetPurgchageregCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/fvGetPurgchageregBillwise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function fvGetPurgchageregBillwise(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As System.Data.DataSet
            ' Same parameters and names as fvGetPurgchagereg, sent under its own action so the
            ' server runs a different operation.
            Dim results() As Object = Me.Invoke("fvGetPurgchageregBillwise", New Object() {Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd})
            ' A missing DataSet becomes Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub fvGetPurgchageregBillwiseAsync(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String)
            ' Forwards every argument with Nothing as user state to the overload that takes
            ' userState.
            Me.fvGetPurgchageregBillwiseAsync(Scon, Dtfr, Dtto, Brcod, Wsname, WsPwd, Nothing)
        End Sub
        
    End Class
    
End Namespace
